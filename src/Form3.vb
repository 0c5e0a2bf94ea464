Public Class Form3

    ''' <summary>
    ''' Under Mono the dialog loads again each time it is shown, and its lists, still showing the
    ''' rows of the last load, fail when Form6_Load binds new rows; so the shared lists are emptied
    ''' first.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        conn.BindingSource5.DataSource = Nothing
        conn.BindingSource3.DataSource = Nothing
        Form6.ShowDialog()
    End Sub

    ''' <summary>
    ''' Under Mono the caption box keeps the width it had before a query wrote the caption, so it
    ''' is sized to the new caption here.
    ''' </summary>
    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        ToolStripTextBox1.Size = ToolStripTextBox1.GetPreferredSize(System.Drawing.Size.Empty)
    End Sub

End Class
