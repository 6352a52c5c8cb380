' Lets the user pick a file name from the connections folder and passes it back to the
' ConnectionList form. On load, ConnectionList.FileBrowseType and TypeField choose the file
' pattern and label text. FileBrowseType must stay unchanged until a choice is made, because both
' selection handlers branch on it again to decide which field gets the name and which touched
' method runs. Only the bare file name is written back, never a path.
Imports System.IO
Public Class ConnectionFileBrowse
    Private Sub ConnectionFileBrowse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Relative path, so it resolves against the process's current directory. A missing folder
        ' lists no files.
        Dim dir As New DirectoryInfo("connections")
        Dim filespec As String
        filespec = ""



        FileList.Items.Clear()


        ' Type text other than RDP or VNC matches neither branch, so filespec keeps its initial
        ' value and the label keeps its designer text.
        If ConnectionList.FileBrowseType = "serverconnection" Then
            'The user wants a file for the server connection. Do they need to know the type (RDP / VNC)?
            If ConnectionList.TypeField.Text = "RDP" Then
                filespec = "*.rdp"
                FileListLabel.Text = "Select a RDP connection file:"
            End If
            If ConnectionList.TypeField.Text = "VNC" Then
                filespec = "*.vnc"
                FileListLabel.Text = "Select a VNC connection file:"
            End If
        Else
            filespec = "*.*"
            FileListLabel.Text = "Select a file:"
        End If


        'Display all of the files of the type determined above in the box.

        Dim filesArray() As FileInfo
        Dim file As FileInfo
        Dim iCounter As Integer
        ' Without the Exists check, GetFiles would throw DirectoryNotFoundException.
        filesArray = If(dir.Exists, dir.GetFiles(filespec), New FileInfo() {})
        For iCounter = 0 To filesArray.Length - 1
            file = filesArray(iCounter)
            FileList.Items.Add(file.Name)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes without writing anything back to ConnectionList.
        Me.Close()
    End Sub

    Private Sub FileBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileBrowse.Click
        ' For a ListBox, Text is the selected item's text, or empty when nothing is selected.
        If FileList.Text.Length > 0 Then
            If ConnectionList.FileBrowseType = "serverconnection" Then
                ConnectionList.FileNameField.Text = FileList.Text
                ConnectionList.ServerTouched()
            Else
                ConnectionList.TextBoxPostConnectionFileName.Text = FileList.Text
                ConnectionList.ConnectionTouched()
            End If
            Me.Close()
        Else
            MessageBox.Show("Please choose a connection file.", "Error")
        End If
    End Sub

    Private Sub FileList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileList.DoubleClick
        ' Same as FileBrowse_Click, except that a double-click with no selection is silently
        ' ignored instead of showing an error.
        If FileList.Text.Length = 0 Then Exit Sub
        If ConnectionList.FileBrowseType = "serverconnection" Then
            ConnectionList.FileNameField.Text = FileList.Text
            ConnectionList.ServerTouched()
        Else
            ConnectionList.TextBoxPostConnectionFileName.Text = FileList.Text
            ConnectionList.ConnectionTouched()
        End If
        Me.Close()
    End Sub
End Class
