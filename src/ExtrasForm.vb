Public Class ExtrasForm
    Dim rebrandsite = Form1.rebrandsite

    Private Sub ExtrasForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        WebBrowser1.WebBrowserShortcutsEnabled = False
        Try
            ' The designer sets Text to ExtrasForm, so content loads only if the caller sets Text
            ' to Extras before showing.
            If Me.Text = "Extras" Then
                WebBrowser1.Navigate(rebrandsite & "/dratero_ext.php?id=" & Form1.appname)
            Else
                WebBrowser1.Visible = False
            End If
        Catch ex As Exception
            MsgBox("ExtrasForm_Form2_Load-Error: " & ex.Message & vbCr)
        End Try
    End Sub

End Class
