' Stand-in for NUnrar's RarArchive and ExtractOptions (NUnrar is not served by any registry):
' the members ReportesInformes calls, handed on to SharpCompress, which reads RAR archives.

Namespace NUnrar.Common
    <Flags>
    Public Enum ExtractOptions
        Overwrite = 1
    End Enum
End Namespace

Namespace NUnrar.Archive
    Public Class RarArchive

        ''' <summary>
        ''' Unpacks every file of the archive straight into the folder, without the archive's
        ''' own folders; an existing file is replaced only with ExtractOptions.Overwrite.
        ''' </summary>
        Public Shared Sub WriteToDirectory(ByVal sourceFile As String, ByVal destinationDirectory As String, ByVal options As NUnrar.Common.ExtractOptions)
            Using archivo = SharpCompress.Archives.Rar.RarArchive.Open(sourceFile)
                For Each entrada In archivo.Entries
                    If Not entrada.IsDirectory Then
                        SharpCompress.Archives.IArchiveEntryExtensions.WriteToDirectory(entrada, destinationDirectory,
                            New SharpCompress.Common.ExtractionOptions With {.ExtractFullPath = False,
                                .Overwrite = (options And NUnrar.Common.ExtractOptions.Overwrite) <> 0})
                    End If
                Next
            End Using
        End Sub

    End Class
End Namespace
