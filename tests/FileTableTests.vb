Public Class FileTableTests

    ' The program's start, reached from a subclass as the runtime reaches it.
    Private Class Start
        Inherits Global.WindowsApplication1.My.MyApplication

        Public Function MainWindow() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartOpensForm1()
        Assert.Same(WindowsApplication1.My.Forms.Form1, New Start().MainWindow())
    End Sub

    ' Three sectors whose byte at offset i is i Mod 251, so that no two sectors look alike.
    Private Shared Function WriteImage() As String
        Dim image = IO.Path.GetTempFileName()
        Dim bytes(3 * 512 - 1) As Byte
        For i = 0 To bytes.Length - 1
            bytes(i) = CByte(i Mod 251)
        Next
        IO.File.WriteAllBytes(image, bytes)
        Return image
    End Function

    Private Shared Function Retry(ByVal dialog As FileTableDialog, ByVal sectors As String) As String()
        dialog.FTSectors.Text = sectors
        dialog.RetryFT.PerformClick()
        Return dialog.TextBox1.Lines
    End Function

    <Fact>
    Public Sub RetryShowsTheSectorsAndReplacesThemOnTheNextRetry()
        WindowsApplication1.My.Forms.Form1.DiskPath.Text = WriteImage()
        Using dialog = WindowsApplication1.My.Forms.FileTableDialog
            dialog.Show()
            Dim lines = Retry(dialog, "2")
            Assert.Equal(32, lines.Length)
            Assert.StartsWith("00000000  00 01 02 03 ", lines(0))
            Assert.Equal("000003E0  EF F0 F1 F2 F3 F4 F5 F6 F7 F8 F9 FA 00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 10 11 12 13", lines(31))
            lines = Retry(dialog, "1")
            Assert.Equal(16, lines.Length)
            Assert.StartsWith("000001E0  E5 ", lines(15))
        End Using
    End Sub

    <Fact>
    Public Sub RetryShowsAMessageForAnEmptySectorsBoxOrAMissingFile()
        Dim form = WindowsApplication1.My.Forms.Form1
        form.DiskPath.Text = WriteImage()
        Using dialog = WindowsApplication1.My.Forms.FileTableDialog
            dialog.Show()
            Assert.Equal({"Sectors and Delay must be whole numbers."}, Retry(dialog, ""))
            form.DiskPath.Text = IO.Path.Combine(IO.Path.GetTempPath(), "no such image")
            Dim message = Retry(dialog, "1")
            Assert.Single(message)
            Assert.Contains("no such image", message(0))
        End Using
    End Sub

    ' Clicks File Table on the shown Form1 and, once the dialog shows modally, one of its buttons.
    Private Shared Function OpenAndClick(ByVal pick As Func(Of FileTableDialog, Button)) As DialogResult
        ' Shown comes only at a form's first showing: disposing the dialog gives the next call a new default instance.
        Using dialog = WindowsApplication1.My.Forms.FileTableDialog
            AddHandler dialog.Shown, Sub() If dialog.Modal Then pick(dialog).PerformClick()
            WindowsApplication1.My.Forms.Form1.Show()
            WindowsApplication1.My.Forms.Form1.FileTable.PerformClick()
            Return dialog.DialogResult
        End Using
    End Function

    <Fact>
    Public Sub FileTableOpensTheDialogAndOkOrCancelCloseIt()
        Assert.Equal(DialogResult.OK, OpenAndClick(Function(d) d.OK_Button))
        Assert.Equal(DialogResult.Cancel, OpenAndClick(Function(d) d.Cancel_Button))
    End Sub
End Class
