Namespace My

    'Starts the program: Form1 is the main form, the settings are saved on exit
    Partial Friend Class MyApplication

        Public Sub New()
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Wii_Converter_GUI.Form1
        End Sub
    End Class
End Namespace
