''' <summary>
''' When the form is shown, it compares a version number downloaded from the rebrand site with the
''' local ver.txt. If the remote number is higher, it downloads an archive, replaces both channel
''' XML files with the archive's contents and records the new version. Errors appear in a message
''' box and in the title bar.
''' </summary>
Public Class UpdateForm

    Private Sub UpdateForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim root As String = Application.StartupPath
        Dim site As String = Form1.rebrandsite & "/update/"
        Try
            With My.Computer
                ' The arguments show a progress dialog, time out after 1000 ms and overwrite any
                ' earlier v.txt.
                .Network.DownloadFile(site & "v.txt", root & "/v.txt", "", "", True, 1000, True)
                Dim newone As String = .FileSystem.ReadAllText(root & "/v.txt")
                Dim currentone As String = .FileSystem.ReadAllText(root & "/ver.txt")
                ' Val reads only the leading number of each file, so "2.1" beats "2", and an equal
                ' or lower remote value stops here.
                If Val(newone) <= Val(currentone) Then
                    Label4.Text = "You already have the latest version."
                    Label4.Visible = True
                    Exit Sub
                End If
                .Network.DownloadFile(site & "tvradio.rar", root & "/tvradio", "", "", True, 1000, True)
                ' A failed unpack leaves the lists deleted and ver.txt as it was: the next update
                ' finds them gone and unpacks them again.
                If .FileSystem.FileExists(root & "/tvchannels.xml") Then .FileSystem.DeleteFile(root & "/tvchannels.xml")
                If .FileSystem.FileExists(root & "/radiochannels.xml") Then .FileSystem.DeleteFile(root & "/radiochannels.xml")
                AxUnRar1.Decompress(root & "/tvradio", root & "/")
                .FileSystem.CopyFile(root & "/v.txt", root & "/ver.txt", True)
                .FileSystem.DeleteFile(root & "/tvradio")
            End With
            Label4.Visible = True
            Refresh()
        Catch ex As Exception
            MsgBox("UpdateForm-Error: " & ex.Message & vbCr)
            Text = ex.Message
        End Try
    End Sub

    Private Sub UpdateForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on load, so it appears only after the check finishes.
        Label4.Visible = False
    End Sub
End Class
