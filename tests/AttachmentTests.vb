''' <summary>
''' Checks a row's attached file from start to finish. A file picked through the open dialog is
''' stored in the grid and in TableData.bin as its file name and Base64 data, and clearing it drops
''' both. Open File either writes the data to the temp folder or, for a row without data, says so. A
''' row that claims a file but has no data loads with the claim cleared, and double-clicking it can
''' open the edit panel.
''' </summary>
Public Class AttachmentTests
    Inherits FormTests

    <Fact>
    Sub Attachment_BrowsedFileIsStoredAsBase64_ClearThenApplyDropsIt()
        Dim Source As String = Path.Combine(Path.GetTempPath, "a.pdf")
        File.WriteAllBytes(Source, {1, 2, 3, 250})
        Dim F As Form1 = Start("G", "A|1|01.01.2020|Unlimited|G|False|")
        F.btnNEW.PerformClick()
        F.tName.Text = "Doc"
        F.Combo.SelectedItem = "G"
        Using New Answers(Sub(D)
                              ' The open dialog's file-name box is its only editable drop-down
                              ' combo box, so typing the path there and pressing Open picks the
                              ' file.
                              D.Controls.OfType(Of ComboBox).First(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown).Text = Source
                              Press(D, "Open")
                          End Sub)
            F.btnAddFile.PerformClick()
        End Using
        Assert.Equal("a.pdf", F.LabelSelectedFile.Text)
        F.btnCreateNew.PerformClick()
        Assert.Equal({True, "a.pdf", "AQID+g=="}, F.DGV.Rows(1).Cells.Cast(Of DataGridViewCell).Skip(5).Select(Function(C) C.Value))
        Assert.Equal("Doc||" & Day(0) & "|" & Day(0) & "|G|True=a.pdf|AQID+g==", File.ReadAllLines(TableFile)(2))

        Click(F.DGV, 0, 1)
        F.btnEdit.PerformClick()
        Assert.Equal("a.pdf", F.LabelSelectedFile.Text)
        F.btnClearFile.PerformClick()
        F.btnCreateNew.PerformClick()
        Assert.Equal({False, ""}, F.DGV.Rows(1).Cells.Cast(Of DataGridViewCell).Skip(5).Take(2).Select(Function(C) C.Value))
        Assert.Equal("Doc||" & Day(0) & "|" & Day(0) & "|G|False|", File.ReadAllLines(TableFile)(2))
    End Sub

    <Fact>
    Sub OpenFile_WritesTheAttachmentToTemp_RowWithoutOneSaysSo_DoubleClickThereOffersEdit()
        Dim Target As String = Path.GetTempPath & "b.bin"
        File.Delete(Target)
        ' Row X names a file without data: it loads with Open File shown and its claim cleared.
        Dim F As Form1 = Start("G", "X|1|01.01.2020|Unlimited|G|True=x.txt|", "B|2|01.01.2020|Unlimited|G|True=b.bin|AQID")
        Using A As New Answers(Sub(M) Press(M, "OK"), Sub(M) Press(M, "OK"), Sub(M) Press(M, "Yes"))
            F.btnOpenFile.PerformClick()
            Click(F.DGV, 0, 1)
            F.btnOpenFile.PerformClick()
            Click(F.DGV, 0, 0, Twice:=True)
            Assert.Equal("No files were attached to this table row data.", A.Messages(0))
            Assert.StartsWith("No files were attached to this table row data." & vbNewLine & "Would you like", A.Messages(2))
        End Using
        Assert.Equal({1, 2, 3}, File.ReadAllBytes(Target))
        Assert.True(F.PanelNewFile.Visible)
        Assert.Equal("X", F.tName.Text)
    End Sub
End Class
