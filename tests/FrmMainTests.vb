Imports Cookiemonster

' Each test gives the program a cookie folder of its own: $XDG_DATA_HOME/Cookies, where the
' cookie-folder stand-in looks off Windows.
Public Class FrmMainTests
    Implements IDisposable

    Private ReadOnly dataHome As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly cookies As String = Path.Combine(dataHome, "Cookies")
    Private ReadOnly boxTitles As New List(Of String)
    Private typedEntry As String = ""
    Private answerer As Timer

    Public Sub New()
        Directory.CreateDirectory(cookies)
        System.Environment.SetEnvironmentVariable("XDG_DATA_HOME", dataHome)
    End Sub

    ''' <summary>
    ''' Stops the timer first so it cannot answer boxes while forms are being disposed, then copies
    ''' OpenForms into a list, since disposing a form removes it from that collection mid-loop.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        answerer?.Dispose()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
        Directory.Delete(dataHome, True)
    End Sub

    Private Function MakeFile(relativePath As String, size As Integer) As String
        Dim filePath As String = Path.Combine(cookies, relativePath)
        Directory.CreateDirectory(Path.GetDirectoryName(filePath))
        ' New Byte(size - 1) {} holds size zero bytes, so 1024 gives indices 0 to 1023 and a
        ' 1024-byte file.
        File.WriteAllBytes(filePath, New Byte(size - 1) {})
        Return filePath
    End Function

    ' Shows the main window with a timer that answers each modal box it opens, as a user would:
    ' types typedEntry into an InputBox, notes the box's title and presses OK.
    Private Function ShowMain() As frmMain
        answerer = New Timer With {.Interval = 100}
        AddHandler answerer.Tick,
            Sub()
                ' A modal form whose DialogResult is still None is one not yet answered, so each
                ' tick handles at most one open box.
                Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(
                    Function(f) f.Modal AndAlso f.DialogResult = DialogResult.None)
                If box Is Nothing Then Return
                boxTitles.Add(box.Text)
                For Each entryBox As TextBox In box.Controls.OfType(Of TextBox)()
                    entryBox.Text = typedEntry
                Next
                ' Setting DialogResult on a modal form closes it and hands OK back to the code
                ' that opened it.
                box.DialogResult = DialogResult.OK
            End Sub
        ' The timer starts before the window is created and shown, so boxes that open while
        ' frmMain loads are answered too.
        answerer.Start()
        Dim main As New frmMain
        main.Show()
        Return main
    End Function

    <Fact>
    Public Sub Start_ShowsCookieFolderAndItsSizeWithSubfolders()
        MakeFile("a.txt", 1024)
        MakeFile(Path.Combine("sub", "b.txt"), 512)

        Dim main As frmMain = ShowMain()

        Assert.Equal(cookies, main.lblDir.Text)
        ' Both files count, 1024 + 512 = 1536 bytes, which reads as 1.5 Kilobyte, so the start-up
        ' size includes subfolders.
        Assert.Equal("1.5 Kilobyte", main.lblDirSize.Text)
    End Sub

    <Fact>
    Public Sub GetFolderSize_CountsSubfoldersOnlyWhenAskedAndMissingFolderAsZero()
        MakeFile("a.txt", 1024)
        MakeFile(Path.Combine("sub", "b.txt"), 512)
        Dim main As New frmMain

        ' With False only a.txt's 1024 bytes count, and b.txt in sub is skipped.
        Assert.Equal(1024L, main.GetFolderSize(cookies, False))
        ' A folder that does not exist gives 0, with the second argument left at its default.
        Assert.Equal(0L, main.GetFolderSize(Path.Combine(cookies, "missing")))
    End Sub

    <Fact>
    Public Sub Delete_RemovesEveryFileButIndexDatAndKeepsFolders()
        MakeFile("a.txt", 10)
        MakeFile(".hidden", 10)
        MakeFile("index.dat", 10)
        MakeFile(Path.Combine("sub", "index.dat"), 10)
        File.SetAttributes(MakeFile(Path.Combine("sub", "readonly.txt"), 10), FileAttributes.ReadOnly)
        MakeFile(Path.Combine("sub", "deeper", "c.txt"), 10)
        Dim main As frmMain = ShowMain()

        main.cmdDelete.PerformClick()

        ' Only the two index.dat files remain, so the hidden and read-only files were removed as
        ' well.
        Assert.Equal({"index.dat", "index.dat"},
                     Directory.GetFiles(cookies, "*", SearchOption.AllDirectories).Select(Function(f) Path.GetFileName(f)))
        Assert.True(Directory.Exists(Path.Combine(cookies, "sub", "deeper")))
        ' A delete that succeeds opens no box at all.
        Assert.Empty(boxTitles)
        Assert.Equal("cookies deleted", main.lblError.Text)
        Assert.Equal("Empty", main.lblDirSize.Text)
    End Sub

    <Fact>
    Public Sub Delete_FileThatCannotBeRemovedEndsRunWithWarning()
        MakeFile("a.txt", 10)
        ' Joined with a backslash to match the text lblFile shows; the real file is removed
        ' through Path.Combine, since off Windows the backslash does not separate folders.
        Dim failing As String = cookies & "\a.txt"
        Dim main As frmMain = ShowMain()
        ' The file vanishes once the Status box names it, before the program removes it.
        AddHandler main.lblFile.TextChanged,
            Sub() If main.lblFile.Text = failing Then File.Delete(Path.Combine(cookies, "a.txt"))

        main.cmdDelete.PerformClick()

        Assert.Equal("Could not remove " & failing, main.lblError.Text)
        ' The one failed file raises a single Warning box.
        Assert.Equal({"Warning"}, boxTitles)
    End Sub

    <Fact>
    Public Sub Chdir_TakesTypedFolderAndReturnsToDefaultOnEmptyEntry()
        Dim other As String = Path.Combine(dataHome, "Other")
        Directory.CreateDirectory(other)
        File.WriteAllBytes(Path.Combine(other, "a.txt"), New Byte(1023) {})
        Dim main As frmMain = ShowMain()

        typedEntry = other
        main.mnuICHDIR.PerformClick()
        Assert.Equal(other, main.lblDir.Text)
        ' The typed folder holds one 1024-byte file, so it shows 1 Kilobyte.
        Assert.Equal("1 Kilobyte", main.lblDirSize.Text)

        typedEntry = ""
        main.mnuICHDIR.PerformClick()
        ' Each change of folder asks through an Options box, and the empty entry adds a Warning
        ' before the default folder returns.
        Assert.Equal({"Options", "Options", "Warning"}, boxTitles)
        Assert.Equal(cookies, main.lblDir.Text)
        ' The default folder is empty here and shows 0 Kilobyte, unlike the Empty text left after
        ' a delete.
        Assert.Equal("0 Kilobyte", main.lblDirSize.Text)
    End Sub

    <Fact>
    Public Sub Exit_EndsTheProgram()
        Dim main As New frmMain
        AddHandler main.Shown, Sub() main.mnuIExit.PerformClick()
        ' Application.Run gets its own thread so the test can wait for the message loop to end,
        ' and it is a background thread so a loop that never ends does not keep the process alive.
        Dim program As New Threading.Thread(Sub() Application.Run(main)) With {.IsBackground = True}
        program.Start()

        ' Join returns False if the program has not ended within 10 seconds.
        Assert.True(program.Join(10000))
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub Help_OpensHelpWindow()
        ShowMain().mnuCMHelp.PerformClick()

        ' Single fails when no help window or more than one is open.
        Assert.Equal("CookieMonster Help", Application.OpenForms.OfType(Of frmCMHelp)().Single().Text)
    End Sub

    <Fact>
    Public Sub Info_OpensInfoWindowWithAssemblyVersion()
        ShowMain().mnuInfo.PerformClick()

        Dim info As frmInfo = Application.OpenForms.OfType(Of frmInfo)().Single()
        ' Contains is used because the label puts Version before the number.
        Assert.Contains(GetType(frmMain).Assembly.GetName().Version.ToString(), info.lblVersion.Text)
    End Sub

End Class
