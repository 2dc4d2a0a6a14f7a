''' <summary>
''' Form1 opens its dialog modally from the File Table button and provides readTable, which dumps up
''' to a given number of 512-byte sectors of the DiskPath file as hex lines, or returns a message
''' instead.
''' </summary>
Public Class Form1

    Private Sub FileTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileTable.Click
        FileTableDialog.ShowDialog()
    End Sub

    ' The first sectors of the disk or image in DiskPath, 32 bytes a line behind their offset.
    Public Function readTable(ByVal sectors As String, ByVal sleep As String) As String
        Dim count, delay As Integer
        ' If either value fails to parse, no reading happens; a count of zero or less gives an
        ' empty string.
        If Not Integer.TryParse(sectors, count) OrElse Not Integer.TryParse(sleep, delay) Then
            Return "Sectors and Delay must be whole numbers."
        End If
        Dim table As New List(Of String)
        Dim buffer(511) As Byte
        Try
            Using disk As New System.IO.FileStream(DiskPath.Text, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                For sector = 1 To count
                    ' The position is captured before each read, so offsets are absolute: sector 2
                    ' prints 00000200 through 000003E0.
                    Dim offset = disk.Position
                    Dim read = disk.Read(buffer, 0, buffer.Length)
                    ' End of file stops the loop early, so a short file yields fewer sectors than
                    ' asked.
                    If read = 0 Then Exit For
                    For i = 0 To read - 1 Step 32
                        table.Add((offset + i).ToString("X8") & "  " & BitConverter.ToString(buffer, i, Math.Min(32, read - i)).Replace("-", " "))
                    Next
                    Threading.Thread.Sleep(delay)
                Next
            End Using
        Catch ex As Exception
            ' Any open or read failure, such as a missing file, returns only the exception
            ' message.
            Return ex.Message
        End Try
        Return String.Join(Environment.NewLine, table)
    End Function
End Class
