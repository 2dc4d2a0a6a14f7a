Public Class FileTableDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub RetryFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetryFT.Click
        ' Both boxes' text is passed as typed, unparsed; FTSectors starts empty and FTSleep starts
        ' at "0".
        ' Each retry replaces the whole shown table rather than appending to it.
        TextBox1.Text = Form1.readTable(FTSectors.Text, FTSleep.Text)
    End Sub
End Class
