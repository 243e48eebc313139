' Creates a COM zip component and a COM unzip component on load, initializes each, and prefills
' the destination zip path, the folder to zip and the extract folder from the application
' directory. Files are zipped either from a list chosen in a file dialog, named relative to a base
' folder, or as a whole folder tree. Each zip handler sets options, clears the component's file
' list, sets the base path, adds entries, calls Zip, then reads Success and FilesZipCount.
' Extraction reads the same destination zip path. Progress events from both components append to
' one shared list.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmMain
	Inherits System.Windows.Forms.Form

    Private WithEvents cZipAX As ZIP_ACTIVEX.cZip
    Private WithEvents cUnzipAX As ZIP_ACTIVEX.cUnzip


    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Releasing the references as the form closes drops the component objects created in Load.
        cZipAX = Nothing
        cUnzipAX = Nothing
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        cZipAX = New ZIP_ACTIVEX.cZip
        cUnzipAX = New ZIP_ACTIVEX.cUnzip

        ' Each component is initialized once here with the same string; every other handler
        ' assumes both objects exist, so Load must run first.
        cZipAX.Init("Trial Mode.")
        cUnzipAX.Init("Trial Mode.")

        txtDestinationZipFile.Text = (My.Application.Info.DirectoryPath & "\results.zip")
        txtFolderToZip.Text = (My.Application.Info.DirectoryPath)
        txtExtractDir.Text = (My.Application.Info.DirectoryPath & "\extract\")

    End Sub

    Private Sub cmdAddFiles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddFiles.Click
        Dim sBaseFolder As String

        Dim sTemp As Object
        Dim i As Short
        ' With On Error Resume Next a dialog failure does not throw; the Err checks below exit
        ' silently on error 2 and report any other error number.
        On Error Resume Next
        dlgFilesOpen.CheckFileExists = True
        dlgFilesOpen.CheckPathExists = True
        dlgFilesOpen.Multiselect = True
        dlgFilesOpen.InitialDirectory = (My.Application.Info.DirectoryPath)
        dlgFilesOpen.Filter = "All Files (*.*)|*.*"
        If dlgFilesOpen.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Err.Number = 2 Then Exit Sub
        If Err.Number Then MsgBox("Error " & VB6.Format(Err.Number) & " selecting files." & vbCrLf & Err.Description) : Exit Sub
        ' FileNames holds full paths, so LBound and UBound give its range; when one file is
        ' selected both bounds are equal.
        sTemp = dlgFilesOpen.FileNames
        List1.Items.Clear()
        ' A single element is one full path split into its folder and name: "C:\data\a.txt" gives
        ' base "C:\data" and item "a.txt". Otherwise every element is a full path in one folder:
        ' "C:\data\a.txt", "C:\data\b.txt" gives base "C:\data" and items "a.txt", "b.txt".
        If UBound(sTemp) = LBound(sTemp) Then
            sBaseFolder = System.IO.Path.GetDirectoryName(dlgFilesOpen.FileName)
            txtBaseFolder.Text = sBaseFolder
            Call List1.Items.Add(System.IO.Path.GetFileName(dlgFilesOpen.FileName))
        Else
            sBaseFolder = System.IO.Path.GetDirectoryName(sTemp(LBound(sTemp)))
            txtBaseFolder.Text = sBaseFolder
            If Microsoft.VisualBasic.Right(sBaseFolder, 1) <> "\" Then sBaseFolder = sBaseFolder & "\"
            ' Only bare names go into the list; cmdZipFiles later pairs them with the base folder
            ' text, so the list and the base folder must come from the same selection.
            For i = LBound(sTemp) To UBound(sTemp)
                Call List1.Items.Add(System.IO.Path.GetFileName(sTemp(i)))
            Next
        End If


    End Sub

    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
        List1.Items.Clear()
        txtBaseFolder.Text = ""
        ' Besides the form's controls, this also empties the component's pending file list.
        cZipAX.ClearZipFiles()

    End Sub

    Private Sub cmdZipFiles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdZipFiles.Click
        Dim i As Integer
        cZipAX.DestinationZipFile = (txtDestinationZipFile.Text)
        If txtComment.Text <> "" Then
            cZipAX.AddTextComment = True
            cZipAX.ZipComment = (txtComment.Text)
        End If
        If Me.chkEncrypt.CheckState = System.Windows.Forms.CheckState.Checked Then
            cZipAX.Encrypt = True
            cZipAX.ZipPassword = (txtPassword.Text)
        End If
        ' Clearing first means only the entries now in List1 are zipped, each taken relative to
        ' BasePath, with no folder entries and no recursion into subdirectories.
        cZipAX.ClearZipFiles()
        cZipAX.BasePath = (txtBaseFolder.Text)
        cZipAX.IncludeSystemHiddenFiles = True
        cZipAX.StoreFolders = False
        cZipAX.RecurseDirs = False
        For i = 0 To List1.Items.Count - 1
            cZipAX.AddFileToZip(VB6.GetItemString(List1, i))
            Debug.Print(VB6.GetItemString(List1, i))
        Next
        cZipAX.Zip()
        ' Success and FilesZipCount are read only after Zip returns; three listed files that all
        ' zip give a count of 3 in the message.
        If cZipAX.Success Then
            MsgBox(cZipAX.FilesZipCount & " files zipped successed.", vbInformation)
        Else
            MsgBox("Zipping failed.", vbInformation)
        End If

    End Sub

    Private Sub cmdZipFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdZipFolder.Click
        'Set Application Parms..
        cZipAX.DestinationZipFile = (txtDestinationZipFile.Text)
        If txtComment.Text <> "" Then
            cZipAX.AddTextComment = True
            cZipAX.ZipComment = (txtComment.Text)
        End If
        If Me.chkEncrypt.CheckState = System.Windows.Forms.CheckState.Checked Then
            cZipAX.Encrypt = True
            cZipAX.ZipPassword = (txtPassword.Text)
        End If
        cZipAX.ClearZipFiles()
        ' Unlike cmdZipFiles, the base path comes from the folder box rather than from the folder
        ' chosen in the dialog.
        cZipAX.BasePath = (txtFolderToZip.Text)
        cZipAX.IncludeSystemHiddenFiles = True
        cZipAX.AddFileToZip("*.*") 'Include all files and SubDirectories in base path..
        cZipAX.StoreFolders = True 'Store folder information..
        cZipAX.RecurseDirs = True 'Process the structure recursively..
        cZipAX.Zip()

        If cZipAX.Success Then
            MsgBox(cZipAX.FilesZipCount & " files zipped successed.", vbInformation)
        Else
            MsgBox("Zipping failed.", vbInformation)
        End If


    End Sub

    Private Sub cmdExtract_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExtract.Click
        cUnzipAX.ZipFileName = txtDestinationZipFile.Text
        cUnzipAX.ExtractDir = txtExtractDir.Text
        cUnzipAX.HonorDirectories = True
        ' The archive read is whatever the destination box names, so by default it is the last one
        ' either zip button wrote; the last message is shown only when Unzip returns True, so a
        ' failed extraction shows nothing here.
        If cUnzipAX.Unzip(Nothing, Nothing) Then
            MsgBox(cUnzipAX.GetLastMessage(), MsgBoxStyle.OkOnly)
        End If

    End Sub


    Private Sub cUnzipAX_ZipProgress(ByVal sMessage As String) Handles cUnzipAX.ZipProgress
        lstProgress.Items.Add(sMessage)
        ' Selecting the newest item scrolls the list to it; both components write here, so zip and
        ' unzip messages interleave in the order they arrive.
        lstProgress.SelectedIndex = lstProgress.Items.Count - 1
        Debug.Print(sMessage)
    End Sub


    Private Sub cZipAX_ZipProgress(ByVal sMessage As String) Handles cZipAX.ZipProgress
        lstProgress.Items.Add(sMessage)
        ' Same display logic as the unzip handler, keeping the newest zip message visible.
        lstProgress.SelectedIndex = lstProgress.Items.Count - 1
        Debug.Print(sMessage)
    End Sub
End Class
