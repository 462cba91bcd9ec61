''' <summary>
''' Edits the group list through the Manage dialog, answered by a script that types and clicks in
''' it. OK must replace Form1's groups, keep the group that was selected, and save the list as the
''' table file's first line. Closing the dialog any other way leaves everything as it was.
''' </summary>
Public Class ManageTests
    Inherits FormTests

    <Fact>
    Sub Manage_AddRemoveOK_SavesTheGroupListAndKeepsTheSelection_EmptyNameAddsNothing()
        Dim F As Form1 = Start("A|B|C", "Doc|1|01.01.2020|Unlimited|B|False|")
        F.btnNEW.PerformClick()
        F.Combo.SelectedItem = "B"
        Using New Answers(Sub(W)
                              Dim D As Manage = W
                              D.tGroup.Text = "D"
                              D.btnAdd.PerformClick()
                              D.ListBox1.SelectedItem = "A"
                              D.btnRemove.PerformClick()
                              D.btnOK.PerformClick()
                          End Sub)
            F.btnManageGroups.PerformClick()
        End Using
        Assert.Equal({"B", "C", "D"}, F.Combo.Items.Cast(Of String))
        Assert.Equal("B", F.Combo.SelectedItem)
        Assert.Equal("B|C|D", File.ReadAllLines(TableFile)(0))

        Dim Count As Integer
        Using New Answers(Sub(W)
                              Dim D As Manage = W
                              ' A name of only spaces trims to empty and is not added, so the list
                              ' still has three groups.
                              D.tGroup.Text = "  "
                              D.btnAdd.PerformClick()
                              Count = D.ListBox1.Items.Count
                              D.Close()
                          End Sub)
            F.btnManageGroups.PerformClick()
        End Using
        Assert.Equal(3, Count)
        Assert.Equal({"B", "C", "D"}, F.Combo.Items.Cast(Of String))
    End Sub
End Class
