Public Class Manage

    ''' <summary>
    ''' The group selected in Form1's Combo when the dialog opened. OK selects it again if it is
    ''' still in the list.
    ''' </summary>
    Public LastSelected As String

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If tGroup.Text.Trim = "" Then Exit Sub
        ListBox1.Items.Add(tGroup.Text.Trim)
        tGroup.Text = ""
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If ListBox1.SelectedIndex <> -1 Then ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Writes the list back into Form1's group list and saves it as the first line of the table
    ''' file. Closing the dialog any other way changes nothing.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Form1.Combo.Items.Clear()
        For Each tG As String In ListBox1.Items
            Form1.Combo.Items.Add(tG)
        Next
        Form1.Combo.SelectedItem = LastSelected
        Form1.SaveTable()
        Me.Close()
    End Sub
End Class
