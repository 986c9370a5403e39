' Stand-in for one run-time member that fails under Mono: Process.Start(url), which on Windows opens
' the URL in the default browser. Mono 6.6/6.8's shell execute never runs xdg-open and throws
' Win32Exception "Cannot find the specified file". This class is nearer to Form1 than the imported
' System.Diagnostics.Process, so Form1's calls reach it unchanged; it hands the URL to xdg-open, the
' desktop's URL opener, which opens it in $BROWSER.
Friend Class Process
    Public Shared Function Start(fileName As String) As Diagnostics.Process
        Return Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
    End Function
End Class
