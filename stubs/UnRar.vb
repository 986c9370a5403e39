' Stand-in for the UnRar ActiveX control (AxUnRarOCX.AxUnRar): Decompress hands the archive on to
' SharpCompress, which unpacks it into the folder.
Imports SharpCompress.Archives
Imports SharpCompress.Archives.Rar
Imports SharpCompress.Common

Namespace Global.AxUnRarOCX
    Public Class AxUnRar
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Sub Decompress(archive As String, folder As String)
            Using rar = RarArchive.Open(archive)
                rar.WriteToDirectory(folder, New ExtractionOptions With {.ExtractFullPath = True, .Overwrite = True})
            End Using
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
