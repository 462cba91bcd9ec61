''' <summary>
''' Starts Form1 on a freshly written TableData.bin and checks what it shows. Each row line holds
''' the name, serial number, issue and expiry dates, group, the attachment flag with its file name,
''' and the Base64 data. A line with too few fields brings up a message, and the rows before it are
''' kept.
''' </summary>
Public Class StartTests
    Inherits FormTests

    <Fact>
    Sub Start_ShowsTheTableGroupsVersionAndCopyright()
        Dim F As Form1 = Start("Passports|Certificates|Medical",
                               "Passport|AB123|01.01.2020|" & Day(200) & "|Passports|False|",
                               "STCW|C-1|01.02.2021|" & Day(10) & "|Certificates|True=a.txt|aGVsbG8=",
                               "Medical|M-9|05.05.2022|" & Day(-3) & "|Medical|False|",
                               "Driving|D-5|05.05.2022|Unlimited|Passports|False|")
        Assert.Equal({"Passport|AB123|01.01.2020|" & Day(200) & "|Passports",
                      "STCW|C-1|01.02.2021|" & Day(10) & "|Certificates",
                      "Medical|M-9|05.05.2022|" & Day(-3) & "|Medical",
                      "Driving|D-5|05.05.2022|Unlimited|Passports"}, Rows(F))
        ' Cells 5 to 7 split the flag field at = into a Boolean and the file name, then hold the
        ' data, whose column stays hidden.
        Assert.Equal({True, "a.txt", "aGVsbG8="}, F.DGV.Rows(1).Cells.Cast(Of DataGridViewCell).Skip(5).Select(Function(C) C.Value))
        Assert.Equal({"Passports", "Certificates", "Medical"}, F.Combo.Items.Cast(Of String))
        Assert.False(F.DGV.Columns(7).Visible)
        Assert.Equal("ExpireDateMonitor  1.0.0", F.Text)
        Assert.Equal("Copyright © 2023 Alex Sample", F.CopyRightLabel.Text)
    End Sub

    <Fact>
    Sub Start_RowWithTooFewFields_SaysDataIsMissingAndKeepsTheRowsBefore()
        Using A As New Answers(Sub(M) Press(M, "OK"))
            Dim F As Form1 = Start("G", "A|1|01.01.2020|Unlimited|G|False|", "B|2|01.01.2020")
            Assert.Equal({"One or several itens has missing data."}, A.Messages)
            Assert.Equal({"A|1|01.01.2020|Unlimited|G"}, Rows(F))
        End Using
    End Sub
End Class
