' Stand-in for the Jet engine's JRO COM library (msjro.dll), which only Windows has.
' CompactDatabase copies a Jet database page by page and leaves out the pages that are all zero.

Public Class JetEngine

    Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal DestConnection As String)
        Dim source As String = DataSource(SourceConnection)
        Dim dest As String = DataSource(DestConnection)
        If System.IO.File.Exists(dest) Then
            Throw New System.IO.IOException("Il database " & dest & " esiste già.")
        End If
        Dim data As Byte() = System.IO.File.ReadAllBytes(source)
        If data.Length < 19 OrElse System.Text.Encoding.ASCII.GetString(data, 4, 15) <> "Standard Jet DB" Then
            Throw New System.IO.InvalidDataException("Formato di database non riconosciuto: " & source)
        End If
        ' Jet 3 has 2048-byte pages and a zero version byte at 0x14; Jet 4 has 4096-byte pages.
        Dim pageSize As Integer = If(data(&H14) = 0, 2048, 4096)
        Using output As New System.IO.FileStream(dest, System.IO.FileMode.CreateNew)
            For start As Integer = 0 To data.Length - 1 Step pageSize
                Dim length As Integer = Math.Min(pageSize, data.Length - start)
                If start = 0 OrElse Array.FindIndex(data, start, length, Function(b) b <> 0) >= 0 Then
                    output.Write(data, start, length)
                End If
            Next
        End Using
    End Sub

    Private Function DataSource(ByVal connection As String) As String
        Const key As String = "Data Source="
        Return connection.Substring(connection.IndexOf(key) + key.Length)
    End Function

End Class
