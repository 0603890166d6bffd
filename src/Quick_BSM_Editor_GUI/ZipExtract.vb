' Unpacks a zip archive into a folder with SharpZipLib, reading entries in order from one
' forward-only stream. Each entry's resolved path is checked against the destination, its
' directories are created, and its data is copied in chunks. The archive file may be deleted
' afterwards.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Namespace Quick_BSM_Editor_GUI
Public Class ZipExtract

    ''' <summary>
    ''' Extract a Zip File witj SharpZipLib
    ''' </summary>
    ''' <param name="SourceFileName">SourcePath to a zip file</param>
    ''' <param name="DestinationFolderName">Destination Folder</param>
    ''' <param name="DeleteZip">Delete zip after extract (Default = False)</param>
    ''' <remarks>Homepage: www.sharpziplib.com</remarks>
    Public Shared Sub Extract(
                             ByVal SourceFileName As String,
                             ByVal DestinationFolderName As String,
                             Optional ByVal DeleteZip As Boolean = False
                             )

        Try

            Using s As New ZipInputStream(File.OpenRead(SourceFileName))

                ' The trailing separator keeps the prefix test below from accepting a sibling
                ' folder such as "out2" for "out".
                Dim baseFolder As String = Path.GetFullPath(DestinationFolderName & "\")
                If Not baseFolder.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                    baseFolder &= Path.DirectorySeparatorChar
                End If

                Dim cde As ZipEntry

                cde = s.GetNextEntry

                While Not IsNothing(cde)

                    Dim targetPath As String = Path.GetFullPath(DestinationFolderName & "\" & cde.Name)
                    ' Entries resolving outside the destination, such as names with "..\"
                    ' segments, are skipped, but the stream must still advance.
                    If Not targetPath.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase) Then
                        cde = s.GetNextEntry
                        Continue While
                    End If

                    Dim directoryName As String = Path.GetDirectoryName(cde.Name)
                    Dim fileName As String = Path.GetFileName(cde.Name)

                    ' Root-level entries have an empty directory name and create nothing.
                    If directoryName.Length > 0 Then

                        Directory.CreateDirectory(DestinationFolderName & "\" & directoryName)

                    End If

                    ' Directory entries end in a separator and have no file name, so nothing is
                    ' written for them.
                    If fileName <> String.Empty Then

                        Using streamWriter As FileStream = File.Create(DestinationFolderName & "\" & cde.Name)

                            Dim size As Integer = 2048
                            ' In VB the bound is the last index, so this array holds 2049 bytes.
                            Dim data(size) As Byte

                            Do While True
                                ' Read returns 0 at the end of the current entry, so each loop
                                ' copies exactly one entry.
                                size = s.Read(data, 0, data.Length)

                                If size > 0 Then
                                    streamWriter.Write(data, 0, size)
                                Else
                                    Exit Do
                                End If

                            Loop

                        End Using ' streamWriter

                    End If

                    cde = s.GetNextEntry

                End While

            End Using ' s

        Catch ex As System.ExecutionEngineException
            Throw ex
        End Try

        ' This runs after the Using block has closed the archive, and is skipped if an exception
        ' leaves the method.
        If DeleteZip Then
            File.Delete(SourceFileName)
        End If

    End Sub


End Class
End Namespace
