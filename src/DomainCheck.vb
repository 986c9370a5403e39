Public Class DomainCheck
    Dim wsite As String = Form1.wsite

    Private Sub Check_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            WebBrowser1.Navigate("http://vendor.example/customers.txt")
            ' Navigate is asynchronous. Pumping messages here lets it finish, so Load blocks until
            ' the list is loaded.
            While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            End While
            If WebBrowser1.DocumentText.Contains(wsite & "=valid") Then
                ' The scheme is added only after the bare host matched.
                Form1.wsite = "http://" & wsite
            Else
                Form1.wsite = "http://rebrand.vendor.example"
            End If
            Dispose()
        Catch ex As Exception
            MsgBox("DomainCheck-Error: " & ex.Message & vbCr)
        End Try
    End Sub

End Class
