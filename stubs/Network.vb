' Stand-in for one Visual Basic run-time member that fails under Mono: My.Computer.Network's
' DownloadFile with showUI True throws NullReferenceException there, as its progress dialog never
' builds its controls. This one downloads the same way without the dialog.
Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly downloader As New MonoNetwork

        Public Shadows ReadOnly Property Network As MonoNetwork
            Get
                Return downloader
            End Get
        End Property
    End Class

    Friend Class MonoNetwork
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(address As String, destinationFileName As String, userName As String, password As String, showUI As Boolean, connectionTimeout As Integer, overwrite As Boolean)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite)
        End Sub
    End Class
End Namespace
