' Stand-in for the Windows COM library Scripting (FileSystemObject, TextStream), which exists only
' on Windows. It does the same work with System.IO and holds only the members the program calls.
Imports System.IO

Namespace Scripting

    Public Class FileSystemObject

        Public Function FolderExists(ByVal FolderSpec As String) As Boolean
            Return Directory.Exists(FolderSpec)
        End Function

        Public Sub CreateFolder(ByVal Path As String)
            If Directory.Exists(Path) Then
                Throw New IOException("File already exists: " & Path)
            End If
            Directory.CreateDirectory(Path)
        End Sub

        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True) As TextStream
            Return New TextStream(New FileStream(FileName, If(Overwrite, FileMode.Create, FileMode.CreateNew), FileAccess.Write))
        End Function
    End Class

    Public Class TextStream
        Private ReadOnly Writer As StreamWriter

        Friend Sub New(ByVal Stream As Stream)
            Writer = New StreamWriter(Stream)
        End Sub

        Public Sub WriteLine(Optional ByVal Text As String = "")
            Writer.WriteLine(Text)
        End Sub

        Public Sub Close()
            Writer.Close()
        End Sub
    End Class

End Namespace
