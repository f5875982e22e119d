Public Class Play
    ''' <summary>
    ''' Reads the whole file into memory, so an image made from the stream leaves the file unlocked.
    ''' </summary>
    Public Shared Function FileToMemoryStream(path As String) As IO.MemoryStream
        Return New IO.MemoryStream(IO.File.ReadAllBytes(path))
    End Function
End Class
