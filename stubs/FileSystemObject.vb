' Stand-in for the COM object Scripting.FileSystemObject, which does not exist here: CreateObject
' makes this class by its ProgId. It holds only what BWC4names calls, GetFile and DateCreated,
' and reads the file's real creation time.
<Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function GetFile(ByVal Caminho As String) As Arquivo
        Return New Arquivo With {.DateCreated = IO.File.GetCreationTime(Caminho)}
    End Function

    Public Class Arquivo
        Public Property DateCreated As Date
    End Class

End Class
