' Measures the user's cookies folder and deletes the files in it from a Windows form. On load the
' path comes from the system's Cookies special folder and is stored in strCookieDir. GetFolderSize
' then totals its bytes recursively for display in kilobytes. The delete button hands strCookieDir
' to DeleteDirectory, which removes files depth-first while lblFile shows progress. The options
' menu lets the user replace strCookieDir and re-measure it. The three public fields hold the
' current path and its last measured size, shared by the load, delete and options handlers.
Option Explicit On 

Imports VB = Microsoft.VisualBasic

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Folder that the delete button clears; it is set on load and can be replaced from the options
    ''' menu.
    ''' </summary>
    Public strCookieDir As String
    Public lngSizeInBytes As Long
    Public sngByteToKilo As Single

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Get Cookie directory
        strCookieDir = Environment.GetFolderPath(Environment.SpecialFolder.Cookies)
        lblDir.Text = strCookieDir
        lngSizeInBytes = GetFolderSize(strCookieDir)
        ' Bytes become kilobytes rounded to two places: 1536 bytes gives 1.5, and 1000 bytes gives
        ' 0.9765625, shown as 0.98.
        sngByteToKilo = Math.Round(lngSizeInBytes / 1024, 2)
        lblDirSize.Text = sngByteToKilo & " Kilobyte"
    End Sub

    ''' <summary>
    ''' Adds the file lengths in DirPath and, by recursion, in each of its subfolders; a folder it
    ''' cannot read adds 0.
    ''' </summary>
    Function GetFolderSize(ByVal DirPath As String, Optional ByVal IncludeSubFolders As Boolean = True) As Long
        Dim lngTotalSize As Long
        Dim objDirInfo As System.IO.DirectoryInfo
        Dim objFileInfo As System.IO.FileInfo
        Dim SubFolder As System.IO.DirectoryInfo

        ' Get info for current directory
        objDirInfo = New System.IO.DirectoryInfo(DirPath)

        ' Any exception ends counting for this folder only and keeps what was summed so far; a
        ' failure inside a subfolder is caught by that recursive call, so its sibling folders are
        ' still counted.
        Try
            ' Add size of all files in current directory to total
            Dim objFiles() As System.IO.FileInfo = objDirInfo.GetFiles
            For Each objFileInfo In objFiles
                lngTotalSize += objFileInfo.Length
            Next

            ' If including subfolders, recursively call function
            ' to get size of each, and add it to total
            If IncludeSubFolders Then
                For Each SubFolder In objDirInfo.GetDirectories
                    ' The recursive call leaves IncludeSubFolders at its default of True.
                    lngTotalSize += GetFolderSize(SubFolder.FullName)
                Next
            End If
        Catch exc As Exception
            ' Ignore errors, so that if security on a particular
            ' folder does not allow read, it will still get size
            ' of files to which application has access
        End Try

        ' Return total size of files in this folder and, if specified, subfolders
        Return lngTotalSize
    End Function

    ''' <summary>
    ''' Deletes the files under dir_name depth-first; the folders themselves are left in place, and
    ''' any file named index.dat is skipped.
    ''' </summary>
    Private Sub DeleteDirectory(ByVal dir_name As String)
        ' Deletes the directory's files.
        Dim children As New Collection
        Dim file_name As String

        ' These attribute flags make Dir also return hidden, system and read-only entries and
        ' subfolders, not only normal files.
        file_name = Dir(dir_name & "\*.*", _
            FileAttribute.ReadOnly Or _
            FileAttribute.Hidden Or _
            FileAttribute.System Or _
            FileAttribute.Directory)

        ' Names are gathered before anything is deleted because Dir keeps one shared enumeration;
        ' recursing into a subfolder inside this loop would restart it and lose the rest of this
        ' folder's list.
        Do While Len(file_name) > 0
            If (file_name <> "..") And _
                (file_name <> ".") And _
                 (file_name <> "index.dat") Then
                children.Add(dir_name & "\" & file_name)
            End If
            file_name = Dir()
        Loop

        ' Delete all of the children.
        For i As Integer = 1 To children.Count
            file_name = CStr(children(i))
            ' Entries with the Directory bit are recursed into; all other entries are deleted.
            If (GetAttr(file_name) And FileAttribute.Directory) = 0 Then
                lblFile.Text = file_name
                lblFile.Refresh()
                ' Resetting the attributes to Normal first clears read-only, so Kill can remove
                ' files it would otherwise refuse.
                SetAttr(file_name, FileAttribute.Normal)
                Kill(file_name)
            Else
                DeleteDirectory(file_name)
            End If
        Next i

        ' Once the loop ends, the label shows the folder just finished.
        lblFile.Text = dir_name
        lblFile.Refresh()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' An exception from Kill or SetAttr propagates here and stops the whole run; lblFile
            ' still holds the path being processed, so the messages below name it.
            DeleteDirectory(strCookieDir)
            lblError.Text = "cookies deleted"
            lblDirSize.Text = "Empty"
        Catch ex As Exception
            lblError.Text = "Could not remove " & lblFile.Text
            MessageBox.Show("Could not remove " & lblFile.Text, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub mnuIExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIExit.Click
        Application.Exit()
    End Sub

    Private Sub mnuICHDIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuICHDIR.Click
        Dim strTmpPath As String
        strTmpPath = InputBox("Please type the path to your cookies directory", "Options")
        ' InputBox returns an empty string on Cancel; empty or numeric input falls back to the
        ' system Cookies folder.
        If strTmpPath <> "" And Not IsNumeric(strTmpPath) Then
            Try
                strCookieDir = strTmpPath
                lblDir.Text = strCookieDir
                lngSizeInBytes = GetFolderSize(strCookieDir)
                sngByteToKilo = Math.Round(lngSizeInBytes / 1024, 2)
                lblDirSize.Text = sngByteToKilo & " Kilobyte"
            Catch ex As Exception
                lblError.Text = ""
                MessageBox.Show("Problems with directory path!" & vbCrLf & "Return to standards", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                strCookieDir = Environment.GetFolderPath(Environment.SpecialFolder.Cookies)
                lblDir.Text = strCookieDir
                lngSizeInBytes = GetFolderSize(strCookieDir)
                sngByteToKilo = Math.Round(lngSizeInBytes / 1024, 2)
                lblDirSize.Text = sngByteToKilo & " Kilobyte"
            End Try
        Else
            lblError.Text = ""
            MessageBox.Show("Problems with directory path!" & vbCrLf & "Return to standards", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            strCookieDir = Environment.GetFolderPath(Environment.SpecialFolder.Cookies)
            lblDir.Text = strCookieDir
            lngSizeInBytes = GetFolderSize(strCookieDir)
            sngByteToKilo = Math.Round(lngSizeInBytes / 1024, 2)
            lblDirSize.Text = sngByteToKilo & " Kilobyte"
        End If
    End Sub

    Private Sub mnuCMHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMHelp.Click
        'Show help window
        Dim objFrmCMHelp As New frmCMHelp
        ' Each click opens a new, separate help window.
        objFrmCMHelp.Show()
    End Sub

    Private Sub mnuContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContact.Click
        'Open standard email client
        System.Diagnostics.Process.Start("mailto:info@brightleaf.example?subject=CookieMonster")
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        'Show info window
        Dim objFrmInfo As New frmInfo
        objFrmInfo.Show()
    End Sub

End Class
