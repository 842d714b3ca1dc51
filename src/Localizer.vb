'Captions live in the .restext files under Lang: one neutral (English) file a form, one more a culture
Public Module Localizer

    'Sets the UI culture when a name is given, then applies the form's resources to it and to each
    'control and menu or status item it declares
    Public Sub Localize(form As Form, Optional name As String = Nothing)
        If name IsNot Nothing Then Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(name)
        Dim resources As New ComponentModel.ComponentResourceManager(form.GetType)
        resources.ApplyResources(form, "$this")
        For Each item In form.GetType.GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
            Dim value = If(item.DeclaringType.Assembly Is form.GetType.Assembly, item.GetValue(form), Nothing)
            If value IsNot Nothing Then resources.ApplyResources(value, item.Name)
        Next
    End Sub
End Module

'A small window with one text
Public Class TextForm
    Inherits Form
    Friend WithEvents Label1 As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10)}

    Public Sub New()
        Me.ClientSize = New Size(360, 150)
        Me.Controls.Add(Label1)
        Localize(Me)
    End Sub

    Public Sub ApplyLocale(name As String)
        Localize(Me, name)
    End Sub
End Class
