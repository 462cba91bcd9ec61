''' <summary>
''' Exports the grid through Excel automation and reads the result from standard output, where every
''' sheet is written once the Excel application is made visible. Only the five text columns plus a
''' header row are expected to be pasted, with column A in bold and a print area that covers exactly
''' those cells. Afterwards the grid's columns and selection must be as they were, and the temporary
''' template must be gone once Form1 closes.
''' </summary>
Public Class ExcelTests
    Inherits FormTests

    <Fact>
    Sub SendToExcel_PastesTheTextColumns_BoldsA_SetsPrintArea_RestoresGrid_TemplateGoneOnClose()
        Dim F As Form1 = Start("G", "A|1|01.01.2020|Unlimited|G|False|", "B|2|02.02.2021|" & Day(5) & "|G|True=b.txt|aGVsbG8=",
                               "C|3|03.03.2022|" & Day(50) & "|G|False|")
        Click(F.DGV, 0, 1)
        Dim Before() As String = Directory.GetFiles(Path.GetTempPath, "*.xltx")
        Dim Out As New StringWriter, Std As TextWriter = Console.Out
        Console.SetOut(Out)
        Try
            F.btnEXCEL.PerformClick()
        Finally
            Console.SetOut(Std)
        End Try

        ' A header plus three rows across five columns gives the print area $A$1:$E$4.
        Assert.Equal({"Sheet: List of Documents",
                      "A1=Name" & vbTab & "B1=Serial Number" & vbTab & "C1=Issued" & vbTab & "D1=Expired" & vbTab & "E1=Group",
                      "A2=A" & vbTab & "B2=1" & vbTab & "C2=01.01.2020" & vbTab & "D2=Unlimited" & vbTab & "E2=G",
                      "A3=B" & vbTab & "B3=2" & vbTab & "C3=02.02.2021" & vbTab & "D3=" & Day(5) & vbTab & "E3=G",
                      "A4=C" & vbTab & "B4=3" & vbTab & "C4=03.03.2022" & vbTab & "D4=" & Day(50) & vbTab & "E4=G",
                      "Bold: A:A", "Print area: $A$1:$E$4"}, Out.ToString.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
        Assert.Equal({True, True, False}, {F.DGV.Columns(5).Visible, F.DGV.Columns(6).Visible, F.DGV.Columns(7).Visible})
        Assert.Equal({1}, F.DGV.SelectedRows.Cast(Of DataGridViewRow).Select(Function(R) R.Index))
        Dim Template As String = Assert.Single(Directory.GetFiles(Path.GetTempPath, "*.xltx").Except(Before))
        F.Close()
        Assert.False(File.Exists(Template))
    End Sub
End Class
