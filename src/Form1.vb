' Main window that runs external command-line tools on disc image files, reads a game image's
' header, fetches its cover art, and switches the interface language across several forms. File
' and folder pickers fill text boxes, and the run buttons pass those paths to RunTool, which
' streams the tool's output into a box and ends by showing Complete or FileError. For game info,
' Button6_Click reads the header, sets the shared regioidIMG field and starts BackgroundWorker1,
' whose download of both covers ends by re-enabling Button6. Button14 and Button15 then save
' whichever cover is shown. Each language item checks itself, unchecks the others and pushes one
' culture name to this form and six other forms.
Imports System.IO
Imports System.Drawing.Color
Imports System.Net
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DutchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GermanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrenchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwedishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JapaneseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChineseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''Create new string for the id variable
    Dim regioidIMG As String
#Region "UI Elements"
    'Some Regions for collapsing certain pieces of code. Makes it more readable

    'Translate Code

    Public Sub ApplyLocale(name As String)
        ' Passes this form and the culture name to Localize; each language handler calls this and
        ' then the same-named method on the other forms, so every open window gets the same
        ' culture.
        Localize(Me, name)
    End Sub

    ''' <summary>
    ''' Every language handler has the same shape: clear the Checked mark on all nine items, set its
    ''' own, then apply one culture name to Form1, About, CheckUpdate, Complete, Donate, FileError
    ''' and Help, in that order.
    ''' </summary>
    Private Sub DutchToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DutchToolStripMenuItem.Click
        EnglishToolStripMenuItem.Checked = False
        DutchToolStripMenuItem.Checked = True
        GermanToolStripMenuItem.Checked = False
        FrenchToolStripMenuItem.Checked = False
        ItalianToolStripMenuItem.Checked = False
        SwedishToolStripMenuItem.Checked = False
        JapaneseToolStripMenuItem.Checked = False
        ChineseToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = False
        ApplyLocale("nl-NL")
        About.ApplyLocale("nl-NL")
        CheckUpdate.ApplyLocale("nl-NL")
        Complete.ApplyLocale("nl-NL")
        Donate.ApplyLocale("nl-NL")
        FileError.ApplyLocale("nl-NL")
        Help.ApplyLocale("nl-NL")
    End Sub

    Private Sub ShowTranslateBoxToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowTranslateBoxToolStripMenuItem.Click
        Translate.ShowDialog()
    End Sub

    Private Sub TranslateYourLanguageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TranslateYourLanguageToolStripMenuItem.Click
        TranslateIt.ShowDialog()
    End Sub

    Private Sub GermanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GermanToolStripMenuItem.Click
        DutchToolStripMenuItem.Checked = False
        GermanToolStripMenuItem.Checked = True
        FrenchToolStripMenuItem.Checked = False
        ItalianToolStripMenuItem.Checked = False
        SwedishToolStripMenuItem.Checked = False
        JapaneseToolStripMenuItem.Checked = False
        ChineseToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = False
        ApplyLocale("de-DE")
        About.ApplyLocale("de-DE")
        CheckUpdate.ApplyLocale("de-DE")
        Complete.ApplyLocale("de-DE")
        Donate.ApplyLocale("de-DE")
        FileError.ApplyLocale("de-DE")
        Help.ApplyLocale("de-DE")
    End Sub

    Private Sub FrenchToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FrenchToolStripMenuItem.Click
        DutchToolStripMenuItem.Checked = False
        GermanToolStripMenuItem.Checked = False
        FrenchToolStripMenuItem.Checked = True
        ItalianToolStripMenuItem.Checked = False
        SwedishToolStripMenuItem.Checked = False
        JapaneseToolStripMenuItem.Checked = False
        ChineseToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = False
        ApplyLocale("fr-FR")
        About.ApplyLocale("fr-FR")
        CheckUpdate.ApplyLocale("fr-FR")
        Complete.ApplyLocale("fr-FR")
        Donate.ApplyLocale("fr-FR")
        FileError.ApplyLocale("fr-FR")
        Help.ApplyLocale("fr-FR")
    End Sub

    Private Sub ItalianToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ItalianToolStripMenuItem.Click
        DutchToolStripMenuItem.Checked = False
        GermanToolStripMenuItem.Checked = False
        FrenchToolStripMenuItem.Checked = False
        ItalianToolStripMenuItem.Checked = True
        SwedishToolStripMenuItem.Checked = False
        JapaneseToolStripMenuItem.Checked = False
        ChineseToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = False
        ApplyLocale("it-IT")
        About.ApplyLocale("it-IT")
        CheckUpdate.ApplyLocale("it-IT")
        Complete.ApplyLocale("it-IT")
        Donate.ApplyLocale("it-IT")
        FileError.ApplyLocale("it-IT")
        Help.ApplyLocale("it-IT")
    End Sub

    Private Sub SpanishToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpanishToolStripMenuItem.Click
        DutchToolStripMenuItem.Checked = False
        GermanToolStripMenuItem.Checked = False
        FrenchToolStripMenuItem.Checked = False
        ItalianToolStripMenuItem.Checked = False
        SwedishToolStripMenuItem.Checked = False
        JapaneseToolStripMenuItem.Checked = False
        ChineseToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = True
        ApplyLocale("es-ES")
        About.ApplyLocale("es-ES")
        CheckUpdate.ApplyLocale("es-ES")
        Complete.ApplyLocale("es-ES")
        Donate.ApplyLocale("es-ES")
        FileError.ApplyLocale("es-ES")
        Help.ApplyLocale("es-ES")
    End Sub

    Private Sub JapaneseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JapaneseToolStripMenuItem.Click
        DutchToolStripMenuItem.Checked = False
        GermanToolStripMenuItem.Checked = False
        FrenchToolStripMenuItem.Checked = False
        ItalianToolStripMenuItem.Checked = False
        SwedishToolStripMenuItem.Checked = False
        JapaneseToolStripMenuItem.Checked = True
        ChineseToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = False
        ApplyLocale("ja-JP")
        About.ApplyLocale("ja-JP")
        CheckUpdate.ApplyLocale("ja-JP")
        Complete.ApplyLocale("ja-JP")
        Donate.ApplyLocale("ja-JP")
        FileError.ApplyLocale("ja-JP")
        Help.ApplyLocale("ja-JP")
    End Sub

    Private Sub ChineseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChineseToolStripMenuItem.Click
        DutchToolStripMenuItem.Checked = False
        GermanToolStripMenuItem.Checked = False
        FrenchToolStripMenuItem.Checked = False
        ItalianToolStripMenuItem.Checked = False
        SwedishToolStripMenuItem.Checked = False
        JapaneseToolStripMenuItem.Checked = False
        ChineseToolStripMenuItem.Checked = True
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = False
        ' This handler uses the culture name "zh-CHT" rather than a language-region pair like the
        ' others.
        ApplyLocale("zh-CHT")
        About.ApplyLocale("zh-CHT")
        CheckUpdate.ApplyLocale("zh-CHT")
        Complete.ApplyLocale("zh-CHT")
        Donate.ApplyLocale("zh-CHT")
        FileError.ApplyLocale("zh-CHT")
        Help.ApplyLocale("zh-CHT")
    End Sub

    Private Sub SwedishToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SwedishToolStripMenuItem.Click
        DutchToolStripMenuItem.Checked = False
        GermanToolStripMenuItem.Checked = False
        FrenchToolStripMenuItem.Checked = False
        ItalianToolStripMenuItem.Checked = False
        SwedishToolStripMenuItem.Checked = True
        JapaneseToolStripMenuItem.Checked = False
        ChineseToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = False
        ApplyLocale("sv-SE")
        About.ApplyLocale("sv-SE")
        CheckUpdate.ApplyLocale("sv-SE")
        Complete.ApplyLocale("sv-SE")
        Donate.ApplyLocale("sv-SE")
        FileError.ApplyLocale("sv-SE")
        Help.ApplyLocale("sv-SE")
    End Sub

    'Add Scrolling to the TextBoxWbfsOutput
    Private Sub TextBoxWbfsOutput_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxWbfsOutput.TextChanged
        ' Moving the caret to the end and scrolling to it keeps the newest appended line visible.
        ' RunTool appends one line at a time, so this runs once per output line. Focus pulls
        ' keyboard focus into the box on each change.
        TextBoxWbfsOutput.SelectionStart = TextBoxWbfsOutput.Text.Length
        TextBoxWbfsOutput.SelectionLength = 0
        TextBoxWbfsOutput.ScrollToCaret()
        TextBoxWbfsOutput.Focus()
    End Sub

    'Dowork for BackgroundWorker

    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'Create new booleans to check if the download worked
        Dim imageResult As Boolean
        ' Both flags are set by their Try blocks but are not read afterwards.
        Dim image3DResult As Boolean

        ''Try downloading the cover
        Dim url As String = Trim("http://art.gametdb.com/wii/cover/" & regioidIMG & "/" & e.Argument & ".png")
        Try
            If Not url.ToLower.StartsWith("http://") Then url = "http://" & url
            Using WC As New WebClient
                ' The stream is not disposed because an Image made by Image.FromStream keeps
                ' reading from its stream for as long as the image lives.
                Dim MS As New MemoryStream(WC.DownloadData(url))
                ' DoWork runs on a worker thread, so the PictureBox is set through Invoke on the
                ' UI thread. Invoke waits until the assignment is done before the download
                ' continues.
                Invoke(New delUpdate1(Sub() PictureBox2D.Image = Image.FromStream(MS)))
            End Using
            imageResult = True
        Catch ex As Exception
            ' Any failure, such as an HTTP error, unreadable data or a failed decode, is swallowed
            ' here. The 2D box then stays empty, because Button6_Click cleared it before the
            ' worker started, and the 3D download is still tried.
            imageResult = False
        End Try
        ''Try downloading the 3Dcover
        Dim url3D As String = Trim("http://art.gametdb.com/wii/cover3D/" & regioidIMG & "/" & e.Argument & ".png")
        Try
            If Not url3D.ToLower.StartsWith("http://") Then url3D = "http://" & url3D
            Using WC As New WebClient
                Dim MS As New MemoryStream(WC.DownloadData(url3D))
                ' Same pattern as the 2D cover, placed into the other picture box.
                Invoke(New delUpdate1(Sub() PictureBox3D.Image = Image.FromStream(MS)))
            End Using
            image3DResult = True
        Catch ex As Exception
            ' A failure here still lets the code below run, so Button6 is re-enabled whatever
            ' happened to the downloads.
            image3DResult = False
        End Try

        ''Enable Button6 after both downloads were tried
        Invoke(New delUpdate1(Sub() Button6.Enabled = True))

    End Sub
#End Region


#Region "Checked Backgound changing Code"

    'AutoScrolling to the last line of the TextBoxOutput.Text 
    Private Sub TextBoxOutput_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxOutput.TextChanged
        ' Same end-of-text scrolling as the WBFS output box. This is the box that receives the
        ' unscrambler run's output.
        TextBoxOutput.SelectionStart = TextBoxOutput.Text.Length
        TextBoxOutput.SelectionLength = 0
        TextBoxOutput.ScrollToCaret()
        TextBoxOutput.Focus()
    End Sub

    'Autoscrolling for CISO to WBFS
    Private Sub OutputWbfs2_TextChanged(sender As Object, e As System.EventArgs) Handles OutputWbfs2.TextChanged
        ' Receives output from the WBFS-to-ISO conversion started by Convert2_Click.
        OutputWbfs2.SelectionStart = OutputWbfs2.Text.Length
        OutputWbfs2.SelectionLength = 0
        OutputWbfs2.ScrollToCaret()
        OutputWbfs2.Focus()
    End Sub

    'Autoscrolling for CISO to ISO
    Private Sub Outputcisotoiso_TextChanged(sender As Object, e As System.EventArgs) Handles Outputcisotoiso.TextChanged
        ' Receives output from the run started by Button13_Click.
        Outputcisotoiso.SelectionStart = Outputcisotoiso.Text.Length
        Outputcisotoiso.SelectionLength = 0
        Outputcisotoiso.ScrollToCaret()
        Outputcisotoiso.Focus()
    End Sub

    'AutoScrolling for ISO to CISO
    Private Sub OutputCisotoIso2_TextChanged(sender As Object, e As System.EventArgs) Handles OutputCisotoIso2.TextChanged
        ' Receives output from the run started by Button12_Click.
        OutputCisotoIso2.SelectionStart = OutputCisotoIso2.Text.Length
        OutputCisotoIso2.SelectionLength = 0
        OutputCisotoIso2.ScrollToCaret()
        OutputCisotoIso2.Focus()
    End Sub

#End Region
  

    Private Sub ToolStripStatusLabel1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        Donate.Show()
    End Sub

    ''' <summary>
    ''' Parameterless delegate types. Invoke and BeginInvoke take a Delegate, so each lambda meant
    ''' for the UI thread is wrapped in one of these. delUpdate1 carries the per-item UI updates and
    ''' delUpdate2 the end of a tool run.
    ''' </summary>
    Private Delegate Sub delUpdate1()
    Private Delegate Sub delUpdate2()

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' CheckUpdate opens at startup only when the saved setting holds CheckState.Checked.
        ' Unchecked or Indeterminate skip it.
        If My.Settings.CheckStatus = CheckState.Checked Then CheckUpdate.Show()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        CheckUpdate.Show()
    End Sub

    Private Sub SearchToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SearchToolStripMenuItem1.Click
        Help.Show()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        About.Show()
    End Sub

#Region "Tools"
    'Runs a tool on an existing source file without blocking the window. Its output lines reach the box
    'through delUpdate1; delUpdate2 ends the run: Complete when the tool ends with 0, else FileError
    Private Sub RunTool(source As String, tool As String, args As String, box As TextBox, bar As ProgressBar)
        ' Output and error are both redirected, which requires UseShellExecute = False. The tool
        ' name is resolved by the system, so "wit" or "ImgBurn" must be findable as given.
        Dim run As New Process With {.StartInfo = New ProcessStartInfo(tool, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}}
        ' A null Data marks the end of a stream and is skipped. BeginInvoke queues the append on
        ' the UI thread without blocking the reader, and box?. lets callers pass Nothing when no
        ' output box is wanted.
        Dim show As DataReceivedEventHandler = Sub(s, line) If line.Data IsNot Nothing Then BeginInvoke(New delUpdate1(Sub() box?.AppendText(line.Data & vbCrLf)))
        ' The handlers are attached before Start, so no line arrives before they exist.
        AddHandler run.OutputDataReceived, show
        AddHandler run.ErrorDataReceived, show
        Try
            ' A missing source file is turned into an exception so it takes the same FileError
            ' path as a failure to start the tool, for example when the executable cannot be
            ' found. In both cases nothing else in the window changes.
            If Not File.Exists(source) Then Throw New FileNotFoundException(source)
            run.Start()
        Catch ex As Exception
            FileError.Show()
            Return
        End Try
        ' Clearing after Start still runs before any output line is shown. The appends are queued
        ' with BeginInvoke, and the UI thread cannot process them until this handler returns.
        box?.Clear()
        If bar IsNot Nothing Then bar.Style = ProgressBarStyle.Marquee
        ' Asynchronous line reading may only begin after Start. Both streams are read so that
        ' neither fills its pipe buffer and stalls the tool.
        run.BeginOutputReadLine()
        run.BeginErrorReadLine()
        Task.Run(Sub()
                     ' The wait runs on a thread-pool thread so the window stays responsive. The
                     ' parameterless WaitForExit also waits for the redirected output to reach its
                     ' end, so the completion update is queued after the output lines.
                     run.WaitForExit()
                     BeginInvoke(New delUpdate2(Sub()
                                                    ' In a single-line If, both statements after Then
                                                    ' are conditional, so a Nothing bar skips both the
                                                    ' style change and the fill to Maximum.
                                                    If bar IsNot Nothing Then bar.Style = ProgressBarStyle.Blocks : bar.Value = bar.Maximum
                                                    ' Only exit code 0 counts as success. Any other
                                                    ' code, negative ones included, shows FileError.
                                                    If run.ExitCode = 0 Then Complete.Show() Else FileError.Show()
                                                End Sub))
                 End Sub)
    End Sub

    Private Sub ButtonWii_Click(sender As System.Object, e As System.EventArgs) Handles ButtonWii.Click
        If OpenFileDialogWii.ShowDialog = DialogResult.OK Then TextBoxWii.Text = OpenFileDialogWii.FileName
    End Sub

    Private Sub ButtonIso_Click(sender As System.Object, e As System.EventArgs) Handles ButtonIso.Click
        If SaveFileDialogIso.ShowDialog = DialogResult.OK Then TextBoxIso.Text = SaveFileDialogIso.FileName
    End Sub

    Private Sub ButtonUnscramble_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUnscramble.Click
        ' The doubled quotes in the interpolated string produce literal quote marks, so a path
        ' with spaces such as C:\My Games\a.wii reaches the tool as one argument.
        RunTool(TextBoxWii.Text, "unscrambler", $"""{TextBoxWii.Text}"" ""{TextBoxIso.Text}""", TextBoxOutput, ProgressBar1)
    End Sub

    Private Sub ButtonImgBurn_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImgBurn.Click
        If OpenFileDialogBurn.ShowDialog = DialogResult.OK Then TextBoxImgBurn.Text = OpenFileDialogBurn.FileName
    End Sub

    Private Sub ButtonBurn_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBurn.Click
        ' Nothing is passed for both the box and the bar, so this run shows no output and no
        ' progress, only Complete or FileError at the end.
        RunTool(TextBoxImgBurn.Text, "ImgBurn", $"/MODE WRITE /SRC ""{TextBoxImgBurn.Text}"" /START /CLOSE", Nothing, Nothing)
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        If OpenFileDialogIso.ShowDialog = DialogResult.OK Then TextBoxIso2.Text = OpenFileDialogIso.FileName
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If FolderBrowserDialogWbfs.ShowDialog = DialogResult.OK Then TextBoxWbfs.Text = FolderBrowserDialogWbfs.SelectedPath
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' The input is the image from TextBoxIso2 and the destination is the folder picked by
        ' Button3. RunTool checks only that the input file exists, not the folder.
        RunTool(TextBoxIso2.Text, "wit", $"copy ""{TextBoxIso2.Text}"" --wbfs -o -d ""{TextBoxWbfs.Text}""", TextBoxWbfsOutput, ProgressBar2)
    End Sub

    Private Sub BrowseWbfs_Click(sender As System.Object, e As System.EventArgs) Handles BrowseWbfs.Click
        If OpenFileDialogWbfs.ShowDialog = DialogResult.OK Then TextBoxWbfs2.Text = OpenFileDialogWbfs.FileName
    End Sub

    Private Sub SaveIso2_Click(sender As System.Object, e As System.EventArgs) Handles SaveIso2.Click
        If SaveFileDialogIso.ShowDialog = DialogResult.OK Then TextBoxIso3.Text = SaveFileDialogIso.FileName
    End Sub

    Private Sub Convert2_Click(sender As System.Object, e As System.EventArgs) Handles Convert2.Click
        ' The output path comes from SaveIso2_Click, which reuses SaveFileDialogIso, so it starts
        ' from whatever that dialog last held.
        RunTool(TextBoxWbfs2.Text, "wit", $"copy ""{TextBoxWbfs2.Text}"" ""{TextBoxIso3.Text}"" --iso -o", OutputWbfs2, ProgressBar3)
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        ' Returning on Cancel leaves both boxes untouched.
        If OpenFileDialogCiso.ShowDialog <> DialogResult.OK Then Return
        TextBoxCiso.Text = OpenFileDialogCiso.FileName
        ' The suggested output sits beside the input with only its extension replaced:
        ' D:\x\game.ciso becomes D:\x\game.iso. The user can still edit it before Button13 runs.
        TextBoxIso4.Text = Path.ChangeExtension(TextBoxCiso.Text, "iso")
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        RunTool(TextBoxCiso.Text, "wit", $"copy ""{TextBoxCiso.Text}"" ""{TextBoxIso4.Text}"" --iso -o", Outputcisotoiso, ProgressBar4)
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        If OpenFileDialogIso.ShowDialog <> DialogResult.OK Then Return
        TextBoxIso5.Text = OpenFileDialogIso.FileName
        ' Works the other way round from Button7: D:\x\game.iso becomes D:\x\game.ciso.
        TextBoxCiso2.Text = Path.ChangeExtension(TextBoxIso5.Text, "ciso")
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        ' Same copy command as Button13, but the output format is chosen by --ciso instead of
        ' --iso.
        RunTool(TextBoxIso5.Text, "wit", $"copy ""{TextBoxIso5.Text}"" ""{TextBoxCiso2.Text}"" --ciso -o", OutputCisotoIso2, ProgressBar5)
    End Sub
#End Region

#Region "Game info"
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        If OpenFileDialogGameInfo.ShowDialog = DialogResult.OK Then TextBoxSelectIso.Text = OpenFileDialogGameInfo.FileName
    End Sub

    'Reads the image's header (id at 0, title from 0x20 up to the first zero), then the covers in the background
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Checked before any read, so a bad path shows FileError and leaves the previous game's
        ' fields and covers as they were.
        If Not File.Exists(TextBoxSelectIso.Text) Then
            FileError.Show()
            Return
        End If
        ' An upper bound of &H3FF gives 1024 bytes, enough to cover the title area read below. A
        ' shorter file leaves the rest of the array as zeros.
        Dim header(&H3FF) As Byte
        Using image As FileStream = File.OpenRead(TextBoxSelectIso.Text)
            image.Read(header, 0, header.Length)
        End Using
        TextBoxGameid.Text = System.Text.Encoding.ASCII.GetString(header, 0, 6)
        ' The title's length is the distance from offset 0x20 to the first zero byte after it. For
        ' example, a zero at 0x2A gives 10 bytes of title.
        TextBoxGametitle.Text = System.Text.Encoding.UTF8.GetString(header, &H20, Array.IndexOf(header, CByte(0), &H20) - &H20)
        TextBoxLocation.Text = Path.GetDirectoryName(TextBoxSelectIso.Text)
        ' FileLen is in bytes and 1048576 bytes make one MB, so a 1572864-byte file shows "1.5
        ' MB".
        TextBoxSize.Text = Format(FileLen(TextBoxSelectIso.Text) / 1048576, "0.0") & " MB"
        'The id's 4th letter is the region
        Select Case Mid(TextBoxGameid.Text, 4, 1)
            Case "E" : regioidIMG = "US"
            Case "J" : regioidIMG = "JA"
            Case "K" : regioidIMG = "KO"
            Case Else : regioidIMG = "EN"
        End Select
        ' Old covers are cleared first, so a failed download leaves an empty box instead of the
        ' previous game's cover. Button14_Click relies on this empty state.
        PictureBox2D.Image = Nothing
        PictureBox3D.Image = Nothing
        ' Disabling the button stops a second click from calling RunWorkerAsync while the worker
        ' is still busy, which BackgroundWorker would reject with an exception. DoWork re-enables
        ' the button at its end.
        Button6.Enabled = False
        ' regioidIMG is set above before the worker starts, and the worker reads it on its own
        ' thread to build both URLs.
        BackgroundWorker1.RunWorkerAsync(TextBoxGameid.Text)
    End Sub

    'Saves the shown 2D (Button14) or 3D (Button15) cover as PNG
    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click, Button15.Click
        ' One handler serves both buttons. The sender picks the 2D box for Button14 and the 3D box
        ' for any other sender.
        Dim cover As Image = If(sender Is Button14, PictureBox2D, PictureBox3D).Image
        If cover Is Nothing Then
            ' An empty box means that cover's download failed or no game has been read yet, so
            ' there is nothing to save.
            FileError.Show()
        ElseIf SaveFileDialog1.ShowDialog = DialogResult.OK Then
            ' The file is written as PNG whatever extension the chosen file name has.
            cover.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Png)
        End If
    End Sub
#End Region

End Class
