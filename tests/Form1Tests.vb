Imports Wii_Converter_GUI.My.MyProject

<Assembly: CollectionBehavior(MaxParallelThreads:=1)>

'Each test drives Form1 as My.Forms gives it, on the one thread that xunit runs them all on: the program
'too runs its forms on one thread, and My.Forms keeps one set of forms a thread
Public Class Form1Tests
    Implements IDisposable
    ''' <summary>
    ''' The default Form1 from My.Forms; the other windows are reached through the same Forms
    ''' object, so all of them share one set.
    ''' </summary>
    Private ReadOnly main As Wii_Converter_GUI.Form1
    ''' <summary>
    ''' Set by Serve; it stays Nothing in tests that serve no folder, which is why Dispose uses ?.
    ''' and the update test sets it back after killing it.
    ''' </summary>
    Private server As Process

    Public Sub New()
        ' Disposing every open form makes My.Forms build new instances, so no window, caption or
        ' checked item carries over from an earlier test.
        For Each open In Application.OpenForms.Cast(Of Form).ToList
            open.Dispose()
        Next
        ' Picking a language changes the UI culture; resetting it here makes Form1 load the
        ' neutral English captions the tests expect.
        Threading.Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.InvariantCulture
        main = Forms.Form1
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server?.Kill()
    End Sub

    <Fact>
    Sub Main_window_opens_with_its_tabs_menus_and_captions()
        Assert.Equal({"Unscramble", "Burn", "ISO to WBFS", "WBFS to ISO", "CISO to ISO", "ISO to CISO", "Game info"}, main.TabControl2.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        Assert.Equal({"File", "Update", "Language", "Help"}, main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(t) t.Text))
        Assert.Equal("Donate", main.ToolStripStatusLabel1.Text)
        Assert.True(main.EnglishToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Sub Language_items_switch_Form1_and_About_and_stay_checked_alone()
        main.DutchToolStripMenuItem.PerformClick()
        Assert.Equal("Branden", main.TabPage2.Text)
        Assert.Equal("Over", Forms.About.Text)
        main.ChineseToolStripMenuItem.PerformClick()
        Assert.Equal("燒錄", main.TabPage2.Text)
        Assert.Equal("關於", Forms.About.Text)
        ' Only the last picked language stays checked, so Dutch must have been unchecked.
        Assert.Equal({main.ChineseToolStripMenuItem}, main.LanguageToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).Where(Function(i) i.Checked))
    End Sub

    <Fact>
    Sub Menu_and_status_items_open_their_windows_and_Exit_closes()
        main.ToolStripStatusLabel1.PerformClick()
        main.AboutToolStripMenuItem1.PerformClick()
        main.SearchToolStripMenuItem1.PerformClick()
        Assert.True(Forms.Donate.Visible And Forms.About.Visible And Forms.Help.Visible)
        ' The timer is armed before the click, because a click that opens a modal window does not
        ' return until that window closes.
        Answer()
        main.ShowTranslateBoxToolStripMenuItem.PerformClick()
        Answer()
        main.TranslateYourLanguageToolStripMenuItem.PerformClick()
        ' Closing a modal form without a result leaves DialogResult at Cancel, so both windows
        ' were shown modally and answered.
        Assert.Equal(DialogResult.Cancel, Forms.Translate.DialogResult)
        Assert.Equal(DialogResult.Cancel, Forms.TranslateIt.DialogResult)
        main.ExitToolStripMenuItem1.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Sub Unscramble_turns_raw_sectors_into_an_iso()
        Dim raw = IO.Path.Combine(Folder(), "game.raw")
        ' Three raw sectors of 2064 bytes, 6192 in all, should come out as three 2048-byte
        ' sectors, 6144 bytes.
        IO.File.WriteAllBytes(raw, New Byte(3 * 2064 - 1) {})
        main.TextBoxWii.Text = raw
        main.TextBoxIso.Text = raw & ".iso"
        Click(main.ButtonUnscramble)
        WaitFor(Function() Forms.Complete.Visible)
        Assert.Equal(3 * 2048, New IO.FileInfo(raw & ".iso").Length)
        Assert.Contains("3 sectors", main.TextBoxOutput.Text)
        Assert.Equal(100, main.ProgressBar1.Value)
    End Sub

    <Fact>
    Sub Burn_hands_the_image_to_ImgBurn()
        Dim image = MakeImage("GTSE01")
        ' The log is read by a relative path, so the current directory becomes the image's folder.
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(image)
        main.TextBoxImgBurn.Text = image
        Click(main.ButtonBurn)
        WaitFor(Function() Forms.Complete.Visible)
        Assert.Contains(image, IO.File.ReadAllText("ImgBurn.log"))
    End Sub

    <Fact>
    Sub Wit_converts_between_iso_wbfs_and_ciso()
        Dim iso = MakeImage("GTSE01"), folder = IO.Path.GetDirectoryName(iso)
        main.TextBoxIso2.Text = iso
        main.TextBoxWbfs.Text = folder
        ' Button5 writes the WBFS into the folder, named by the game id, and Button12 writes the
        ' CISO; both must finish before the later steps read them back.
        Click(main.Button5)
        main.TextBoxIso5.Text = iso
        main.TextBoxCiso2.Text = iso & ".ciso"
        Click(main.Button12)
        WaitFor(Function() main.ProgressBar2.Value = 100 And main.ProgressBar5.Value = 100)
        main.TextBoxWbfs2.Text = IO.Path.Combine(folder, "GTSE01.wbfs")
        main.TextBoxIso3.Text = iso & ".1.iso"
        Click(main.Convert2)
        main.TextBoxCiso.Text = iso & ".ciso"
        main.TextBoxIso4.Text = iso & ".2.iso"
        Click(main.Button13)
        WaitFor(Function() main.ProgressBar3.Value = 100 And main.ProgressBar4.Value = 100)
        Assert.False(Forms.FileError.Visible)
        Assert.True(IO.File.Exists(iso & ".1.iso") And IO.File.Exists(iso & ".2.iso"))
        Assert.Contains("WBFS:", main.TextBoxWbfsOutput.Text)
    End Sub

    <Fact>
    Sub Empty_input_or_failing_tool_shows_FileError()
        ' With every box empty, Button5 shows FileError at once and leaves its progress bar at
        ' zero.
        Click(main.Button5)
        Assert.True(Forms.FileError.Visible)
        Assert.Equal(0, main.ProgressBar2.Value)
        Forms.FileError.Close()
        main.TextBoxIso5.Text = MakeImage("GTSE01")
        ' The tool fails on a folder that does not exist; that error comes only after the work
        ' starts, so it is waited for.
        main.TextBoxCiso2.Text = "/nowhere/game.ciso"
        Click(main.Button12)
        WaitFor(Function() Forms.FileError.Visible)
        Assert.False(Forms.Complete.Visible)
    End Sub

    <Fact>
    Sub Game_info_reads_the_header_loads_both_covers_and_saves_one()
        Dim site = Serve()
        ' Covers go under wii/kind/region; for RTSP01 the region folder this test expects is EN.
        PutCover(site, "cover", "EN", "RTSP01")
        PutCover(site, "cover3D", "EN", "RTSP01")
        main.TextBoxSelectIso.Text = MakeImage("RTSP01")
        'The worker hands the covers and Button6 back to the window's own thread
        Dim enabledOn As Threading.Thread = Nothing
        AddHandler main.Button6.EnabledChanged, Sub() If main.Button6.Enabled Then enabledOn = Threading.Thread.CurrentThread
        Click(main.Button6)
        ' Header fields are checked straight after the click with no wait; the 2 MiB image gives
        ' 2.0 MB, and Format builds the expected text in the same culture.
        Assert.Equal({"RTSP01", "Test Game", IO.Path.GetDirectoryName(main.TextBoxSelectIso.Text), Format(2, "0.0") & " MB"}, {main.TextBoxGameid.Text, main.TextBoxGametitle.Text, main.TextBoxLocation.Text, main.TextBoxSize.Text})
        WaitFor(Function() enabledOn IsNot Nothing)
        Assert.Same(Threading.Thread.CurrentThread, enabledOn)
        Assert.NotNull(main.PictureBox2D.Image)
        Assert.NotNull(main.PictureBox3D.Image)
        main.SaveFileDialog1.FileName = IO.Path.Combine(site, "saved.png")
        Answer()
        Click(main.Button14)
        ' The saved file must keep the 8 by 8 size of the cover shown in PictureBox2D.
        Assert.Equal(main.PictureBox2D.Image.Size, Drawing.Image.FromFile(main.SaveFileDialog1.FileName).Size)
    End Sub

    <Fact>
    Sub Region_letter_picks_the_cover_folder_and_a_lone_3D_cover_still_comes()
        Dim site = Serve()
        ' The fourth letter of each id picks the region folder: E to US, J to JA, K to KO and X to
        ' EN.
        For Each game In {"RTSE01 US", "RTSJ01 JA", "RTSK01 KO", "RTSX01 EN"}
            Dim id = game.Split(" "c)
            PutCover(site, "cover3D", id(1), id(0))
            main.TextBoxSelectIso.Text = MakeImage(id(0))
            Click(main.Button6)
            ' Waiting for the worker to go idle, not for an image, still ends when no 2D cover
            ' arrives.
            WaitFor(Function() Not main.BackgroundWorker1.IsBusy)
            Assert.Null(main.PictureBox2D.Image)
            Assert.NotNull(main.PictureBox3D.Image)
        Next
    End Sub

    <Fact>
    Sub Update_check_shows_Groen_Rood_or_the_failure_and_runs_at_start()
        Dim site = Serve(), version = IO.Path.Combine(site, "version.txt")
        ' The served version equals the program's own, so it is not newer.
        IO.File.WriteAllText(version, Wii_Converter_GUI.My.MyProject.Application.Info.Version.ToString)
        main.CheckForUpdateToolStripMenuItem.PerformClick()
        Assert.Equal("You have the newest version.", Forms.CheckUpdate.Label1.Text)
        Forms.CheckUpdate.Close()
        IO.File.WriteAllText(version, "99.0")
        main.CheckForUpdateToolStripMenuItem.PerformClick()
        Assert.Equal("A newer version is out.", Forms.CheckUpdate.Label1.Text)
        ' Checking the box stores CheckStatus, which makes the new Form1 shown further down run
        ' the check at start.
        Forms.CheckUpdate.CheckBox1.Checked = True
        Forms.CheckUpdate.Close()
        main.Close()
        ' With the server gone the download fails, so the check at start must show the failure.
        server.Kill()
        server = Nothing
        Forms.Form1.Show()
        Assert.Equal("The update check failed.", Forms.CheckUpdate.Label1.Text)
        ' Unchecking writes CheckStatus back, so no later test's Form1 checks at start.
        Forms.CheckUpdate.CheckBox1.Checked = False
    End Sub

    'Lets the window work until the condition holds
    Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline = Now.AddSeconds(30)
        Do Until condition()
            Assert.True(Now < deadline, "timed out")
            ' DoEvents runs queued messages on this thread, so worker completions, timers and
            ' calls handed back to the window happen while the test waits; after 30 seconds the
            ' assertion fails.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    'Clicks a button on its tab, as a user does
    Sub Click(button As Button)
        ' The button's tab is selected first, as a user would see it.
        main.TabControl2.SelectedTab = button.Parent
        button.PerformClick()
    End Sub

    'Answers the next modal window as a user would: with its accept button, or by closing it
    Sub Answer()
        ' The timer ticks every 200 ms inside the modal window's message loop, answers the newest
        ' modal form once, then disposes itself; until a modal form opens it keeps ticking.
        Dim timer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   If dialog.AcceptButton Is Nothing Then dialog.Close() Else dialog.AcceptButton.PerformClick()
                                   timer.Dispose()
                               End Sub
    End Sub

    Function Folder() As String
        ' A new folder under the temp path, named by a fresh GUID, so tests never share files.
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString)).FullName
    End Function

    'A made-up 2 MiB GameCube image that wit reads: id, magic, title, and an FST of one root entry at 0x2440
    Function MakeImage(id As String) As String
        ' The upper bound &H1FFFFF gives 2,097,152 bytes, the 2 MiB shown as 2.0 MB.
        Dim image(&H1FFFFF) As Byte
        ' The id goes at offset 0, the title at &H20 and the magic at &H1C.
        Text.Encoding.ASCII.GetBytes(id).CopyTo(image, 0)
        Text.Encoding.ASCII.GetBytes("Test Game").CopyTo(image, &H20)
        image(&H1C) = &HC2 : image(&H1D) = &H33 : image(&H1E) = &H9F : image(&H1F) = &H3D
        ' The big-endian word at &H424 becomes &H2440, where the next line writes the FST's one
        ' root entry.
        image(&H426) = &H24 : image(&H427) = &H40 : image(&H42B) = 12
        image(&H2440) = 1 : image(&H244B) = 1
        MakeImage = IO.Path.Combine(Folder(), id & ".iso")
        IO.File.WriteAllBytes(MakeImage, image)
    End Function

    'Serves a new folder with stubs/webserver on a free port: the update address, and the proxy of the covers
    Function Serve() As String
        ' Port 0 lets the system pick a free port; the listener is stopped so that webserver can
        ' bind that port.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Serve = Folder()
        server = Process.Start(New ProcessStartInfo("webserver", $"{port} ""{Serve}""") With {.UseShellExecute = False})
        ' Every web request now goes through the stub as a proxy, so cover downloads reach files
        ' in the served folder, and UpdateUrl points at version.txt there.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", port)
        Wii_Converter_GUI.My.MySettings.Default("UpdateUrl") = $"http://127.0.0.1:{port}/version.txt"
        ' Returns only once the port is listening, so the first request does not find it closed.
        WaitFor(Function() Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties.GetActiveTcpListeners.Any(Function(e) e.Port = port))
    End Function

    Sub PutCover(site As String, kind As String, region As String, id As String)
        Dim covers = IO.Directory.CreateDirectory(IO.Path.Combine(site, "wii", kind, region)).FullName
        ' Writes an 8 by 8 PNG named by the game id into wii/kind/region under the site.
        Call New Drawing.Bitmap(8, 8).Save(IO.Path.Combine(covers, id & ".png"), Drawing.Imaging.ImageFormat.Png)
    End Sub
End Class
