<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxIso As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWii As System.Windows.Forms.TextBox
    Friend WithEvents ButtonWii As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TextBoxOutput As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonBurn As System.Windows.Forms.Button
    Friend WithEvents ButtonImgBurn As System.Windows.Forms.Button
    Friend WithEvents TextBoxImgBurn As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialogWii As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialogIso As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialogBurn As System.Windows.Forms.OpenFileDialog
    Public WithEvents ButtonIso As System.Windows.Forms.Button
    Public WithEvents ButtonUnscramble As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxWbfs As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIso2 As System.Windows.Forms.TextBox
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialogWbfs As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogIso As System.Windows.Forms.OpenFileDialog
    Public WithEvents TextBoxWbfsOutput As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxIso3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWbfs2 As System.Windows.Forms.TextBox
    Public WithEvents SaveIso2 As System.Windows.Forms.Button

    Friend WithEvents BrowseWbfs As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Public WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Public WithEvents OutputWbfs2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Convert2 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogWbfs As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxIso4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCiso As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Public WithEvents ProgressBar4 As System.Windows.Forms.ProgressBar
    Public WithEvents Outputcisotoiso As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Public WithEvents ProgressBar5 As System.Windows.Forms.ProgressBar
    Public WithEvents OutputCisotoIso2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Public WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxCiso2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIso5 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Public WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialogCiso As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialogCiso As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBoxSelectIso As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSize As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLocation As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxGametitle As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxGameid As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox3D As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2D As System.Windows.Forms.PictureBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TimerProgressbar As System.Windows.Forms.Timer
    Public WithEvents TimerProgressbar2 As System.Windows.Forms.Timer
    Public WithEvents TimerProgressbar3 As System.Windows.Forms.Timer
    Public WithEvents TimerProgressbar4 As System.Windows.Forms.Timer
    Public WithEvents TimerProgressbar5 As System.Windows.Forms.Timer
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialogGameInfo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ShowTranslateBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranslateYourLanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

    'Lays out the window; the captions come from the resources (Lang\Form1*.restext)
    Private Sub InitializeComponent()
        Me.ExitToolStripMenuItem1 = New ToolStripMenuItem
        Me.FileToolStripMenuItem1 = New ToolStripMenuItem(Nothing, Nothing, Me.ExitToolStripMenuItem1)
        Me.CheckForUpdateToolStripMenuItem = New ToolStripMenuItem
        Me.UpdateToolStripMenuItem = New ToolStripMenuItem(Nothing, Nothing, Me.CheckForUpdateToolStripMenuItem)
        Me.EnglishToolStripMenuItem = New ToolStripMenuItem With {.Checked = True}
        Me.DutchToolStripMenuItem = New ToolStripMenuItem
        Me.GermanToolStripMenuItem = New ToolStripMenuItem
        Me.FrenchToolStripMenuItem = New ToolStripMenuItem
        Me.ItalianToolStripMenuItem = New ToolStripMenuItem
        Me.SpanishToolStripMenuItem = New ToolStripMenuItem
        Me.JapaneseToolStripMenuItem = New ToolStripMenuItem
        Me.ChineseToolStripMenuItem = New ToolStripMenuItem
        Me.SwedishToolStripMenuItem = New ToolStripMenuItem
        Me.ShowTranslateBoxToolStripMenuItem = New ToolStripMenuItem
        Me.TranslateYourLanguageToolStripMenuItem = New ToolStripMenuItem
        Me.LanguageToolStripMenuItem = New ToolStripMenuItem(Nothing, Nothing, Me.EnglishToolStripMenuItem, Me.DutchToolStripMenuItem, Me.GermanToolStripMenuItem, Me.FrenchToolStripMenuItem, Me.ItalianToolStripMenuItem, Me.SpanishToolStripMenuItem, Me.JapaneseToolStripMenuItem, Me.ChineseToolStripMenuItem, Me.SwedishToolStripMenuItem, New ToolStripSeparator, Me.ShowTranslateBoxToolStripMenuItem, Me.TranslateYourLanguageToolStripMenuItem)
        Me.SearchToolStripMenuItem1 = New ToolStripMenuItem
        Me.toolStripSeparator6 = New ToolStripSeparator
        Me.AboutToolStripMenuItem1 = New ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New ToolStripMenuItem(Nothing, Nothing, Me.SearchToolStripMenuItem1, Me.toolStripSeparator6, Me.AboutToolStripMenuItem1)
        Me.MenuStrip1 = New MenuStrip
        Me.MenuStrip1.Items.AddRange({Me.FileToolStripMenuItem1, Me.UpdateToolStripMenuItem, Me.LanguageToolStripMenuItem, Me.HelpToolStripMenuItem1})
        Me.ToolStripStatusLabel1 = New ToolStripStatusLabel With {.IsLink = True}
        Me.StatusStrip1 = New StatusStrip
        Me.StatusStrip1.Items.Add(Me.ToolStripStatusLabel1)
        'TabPage1: unscramble
        Me.TextBoxWii = New TextBox With {.Location = New Point(8, 12), .Size = New Size(420, 20)}
        Me.ButtonWii = New Button With {.Location = New Point(436, 10), .Size = New Size(90, 24)}
        Me.TextBoxIso = New TextBox With {.Location = New Point(8, 44), .Size = New Size(420, 20)}
        Me.ButtonIso = New Button With {.Location = New Point(436, 42), .Size = New Size(90, 24)}
        Me.ButtonUnscramble = New Button With {.Location = New Point(8, 74), .Size = New Size(120, 26)}
        Me.ProgressBar1 = New ProgressBar With {.Location = New Point(136, 76), .Size = New Size(390, 22)}
        Me.TextBoxOutput = New TextBox With {.Location = New Point(8, 108), .Size = New Size(518, 240), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Me.TabPage1 = New TabPage
        Me.TabPage1.Controls.AddRange({Me.TextBoxWii, Me.ButtonWii, Me.TextBoxIso, Me.ButtonIso, Me.ButtonUnscramble, Me.ProgressBar1, Me.TextBoxOutput})
        'TabPage2: burn
        Me.TextBoxImgBurn = New TextBox With {.Location = New Point(8, 12), .Size = New Size(420, 20)}
        Me.ButtonImgBurn = New Button With {.Location = New Point(436, 10), .Size = New Size(90, 24)}
        Me.ButtonBurn = New Button With {.Location = New Point(8, 42), .Size = New Size(120, 26)}
        Me.TabPage2 = New TabPage
        Me.TabPage2.Controls.AddRange({Me.TextBoxImgBurn, Me.ButtonImgBurn, Me.ButtonBurn})
        'TabPage5: ISO to WBFS
        Me.TextBoxIso2 = New TextBox With {.Location = New Point(8, 12), .Size = New Size(420, 20)}
        Me.Button4 = New Button With {.Location = New Point(436, 10), .Size = New Size(90, 24)}
        Me.TextBoxWbfs = New TextBox With {.Location = New Point(8, 44), .Size = New Size(420, 20)}
        Me.Button3 = New Button With {.Location = New Point(436, 42), .Size = New Size(90, 24)}
        Me.Button5 = New Button With {.Location = New Point(8, 74), .Size = New Size(120, 26)}
        Me.ProgressBar2 = New ProgressBar With {.Location = New Point(136, 76), .Size = New Size(390, 22)}
        Me.TextBoxWbfsOutput = New TextBox With {.Location = New Point(8, 108), .Size = New Size(518, 240), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Me.TabPage5 = New TabPage
        Me.TabPage5.Controls.AddRange({Me.TextBoxIso2, Me.Button4, Me.TextBoxWbfs, Me.Button3, Me.Button5, Me.ProgressBar2, Me.TextBoxWbfsOutput})
        'TabPage6: WBFS to ISO
        Me.TextBoxWbfs2 = New TextBox With {.Location = New Point(8, 12), .Size = New Size(420, 20)}
        Me.BrowseWbfs = New Button With {.Location = New Point(436, 10), .Size = New Size(90, 24)}
        Me.TextBoxIso3 = New TextBox With {.Location = New Point(8, 44), .Size = New Size(420, 20)}
        Me.SaveIso2 = New Button With {.Location = New Point(436, 42), .Size = New Size(90, 24)}
        Me.Convert2 = New Button With {.Location = New Point(8, 74), .Size = New Size(120, 26)}
        Me.ProgressBar3 = New ProgressBar With {.Location = New Point(136, 76), .Size = New Size(390, 22)}
        Me.OutputWbfs2 = New TextBox With {.Location = New Point(8, 108), .Size = New Size(518, 240), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Me.TabPage6 = New TabPage
        Me.TabPage6.Controls.AddRange({Me.TextBoxWbfs2, Me.BrowseWbfs, Me.TextBoxIso3, Me.SaveIso2, Me.Convert2, Me.ProgressBar3, Me.OutputWbfs2})
        'TabPage8: CISO to ISO
        Me.TextBoxCiso = New TextBox With {.Location = New Point(8, 12), .Size = New Size(420, 20)}
        Me.Button7 = New Button With {.Location = New Point(436, 10), .Size = New Size(90, 24)}
        Me.TextBoxIso4 = New TextBox With {.Location = New Point(8, 44), .Size = New Size(420, 20)}
        Me.Button13 = New Button With {.Location = New Point(8, 74), .Size = New Size(120, 26)}
        Me.ProgressBar4 = New ProgressBar With {.Location = New Point(136, 76), .Size = New Size(390, 22)}
        Me.Outputcisotoiso = New TextBox With {.Location = New Point(8, 108), .Size = New Size(518, 240), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Me.TabPage8 = New TabPage
        Me.TabPage8.Controls.AddRange({Me.TextBoxCiso, Me.Button7, Me.TextBoxIso4, Me.Button13, Me.ProgressBar4, Me.Outputcisotoiso})
        'TabPage9: ISO to CISO
        Me.TextBoxIso5 = New TextBox With {.Location = New Point(8, 12), .Size = New Size(420, 20)}
        Me.Button11 = New Button With {.Location = New Point(436, 10), .Size = New Size(90, 24)}
        Me.TextBoxCiso2 = New TextBox With {.Location = New Point(8, 44), .Size = New Size(420, 20)}
        Me.Button12 = New Button With {.Location = New Point(8, 74), .Size = New Size(120, 26)}
        Me.ProgressBar5 = New ProgressBar With {.Location = New Point(136, 76), .Size = New Size(390, 22)}
        Me.OutputCisotoIso2 = New TextBox With {.Location = New Point(8, 108), .Size = New Size(518, 240), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Me.TabPage9 = New TabPage
        Me.TabPage9.Controls.AddRange({Me.TextBoxIso5, Me.Button11, Me.TextBoxCiso2, Me.Button12, Me.ProgressBar5, Me.OutputCisotoIso2})
        'TabPage10: game info and covers
        Me.TextBoxSelectIso = New TextBox With {.Location = New Point(8, 12), .Size = New Size(420, 20)}
        Me.Button10 = New Button With {.Location = New Point(436, 10), .Size = New Size(90, 24)}
        Me.Button6 = New Button With {.Location = New Point(8, 42), .Size = New Size(120, 26)}
        Me.Label3 = New Label With {.Location = New Point(8, 84), .Size = New Size(70, 20)}
        Me.TextBoxGameid = New TextBox With {.Location = New Point(80, 80), .Size = New Size(190, 20), .ReadOnly = True}
        Me.Label4 = New Label With {.Location = New Point(8, 112), .Size = New Size(70, 20)}
        Me.TextBoxGametitle = New TextBox With {.Location = New Point(80, 108), .Size = New Size(190, 20), .ReadOnly = True}
        Me.Label5 = New Label With {.Location = New Point(8, 140), .Size = New Size(70, 20)}
        Me.TextBoxLocation = New TextBox With {.Location = New Point(80, 136), .Size = New Size(190, 20), .ReadOnly = True}
        Me.Label6 = New Label With {.Location = New Point(8, 168), .Size = New Size(70, 20)}
        Me.TextBoxSize = New TextBox With {.Location = New Point(80, 164), .Size = New Size(190, 20), .ReadOnly = True}
        Me.PictureBox2D = New PictureBox With {.Location = New Point(286, 44), .Size = New Size(116, 164), .SizeMode = PictureBoxSizeMode.Zoom}
        Me.PictureBox3D = New PictureBox With {.Location = New Point(410, 44), .Size = New Size(116, 164), .SizeMode = PictureBoxSizeMode.Zoom}
        Me.Button14 = New Button With {.Location = New Point(286, 214), .Size = New Size(116, 24)}
        Me.Button15 = New Button With {.Location = New Point(410, 214), .Size = New Size(116, 24)}
        Me.TabPage10 = New TabPage
        Me.TabPage10.Controls.AddRange({Me.TextBoxSelectIso, Me.Button10, Me.Button6, Me.Label3, Me.TextBoxGameid, Me.Label4, Me.TextBoxGametitle, Me.Label5, Me.TextBoxLocation, Me.Label6, Me.TextBoxSize, Me.PictureBox2D, Me.PictureBox3D, Me.Button14, Me.Button15})
        Me.TabControl2 = New TabControl With {.Dock = DockStyle.Fill}
        Me.TabControl2.TabPages.AddRange({Me.TabPage1, Me.TabPage2, Me.TabPage5, Me.TabPage6, Me.TabPage8, Me.TabPage9, Me.TabPage10})
        Me.OpenFileDialogWii = New OpenFileDialog
        Me.SaveFileDialogIso = New SaveFileDialog With {.DefaultExt = "iso"}
        Me.OpenFileDialogBurn = New OpenFileDialog
        Me.OpenFileDialogIso = New OpenFileDialog
        Me.FolderBrowserDialogWbfs = New FolderBrowserDialog
        Me.OpenFileDialogWbfs = New OpenFileDialog
        Me.OpenFileDialogCiso = New OpenFileDialog
        Me.OpenFileDialogGameInfo = New OpenFileDialog
        Me.SaveFileDialog1 = New SaveFileDialog With {.DefaultExt = "png"}
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.ClientSize = New Size(548, 440)
        Me.Controls.AddRange({Me.TabControl2, Me.StatusStrip1, Me.MenuStrip1})
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Text = My.Application.Info.Title
        Localize(Me)
    End Sub

End Class
