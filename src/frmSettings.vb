Public Class frmSettings

    ''' <summary>
    ''' Shows Form1's current custom band. The sample takes the colours that CustomNotice shows,
    ''' which are the saved colours, or white on black while there is no Settings.ini.
    ''' </summary>
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkCustom.Checked = Form1.IsCustomLabel
        tNoticeText.Text = Form1.CustomNoticeText.Trim.TrimEnd(CChar(":"))
        nDays.Value = Form1.CustomLabelNoticeDays
        LabelSample.BackColor = Form1.CustomNotice.BackColor
        LabelSample.ForeColor = Form1.CustomNotice.ForeColor
    End Sub

    Private Sub btnBackColor_Click(sender As Object, e As EventArgs) Handles btnBackColor.Click
        If ColorDialog1.ShowDialog = DialogResult.OK Then LabelSample.BackColor = ColorDialog1.Color
    End Sub

    Private Sub btnForeColor_Click(sender As Object, e As EventArgs) Handles btnForeColor.Click
        If ColorDialog1.ShowDialog = DialogResult.OK Then LabelSample.ForeColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' Hands the five settings to Form1 and writes Settings.ini. Form1 reloads it once the dialog
    ''' has closed.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Form1.IsCustomLabel = chkCustom.Checked
        Form1.CustomNoticeText = tNoticeText.Text
        Form1.CustomLabelNoticeDays = nDays.Value
        Form1.CustomBackColor = LabelSample.BackColor
        Form1.CustomForeColor = LabelSample.ForeColor
        Form1.SaveSettings()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
