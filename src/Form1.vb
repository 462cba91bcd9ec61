' Keeps a table of documents with their issue and expiry dates, a group and an optional attached
' file, and colours each grid row by how near its expiry is. Rows and the group list persist in
' TableData.bin as pipe-separated lines, with attachments stored inline as Base64, and display
' options persist in Settings.ini. On load, the culture is set first so dates read and written as
' dd.MM.yyyy parse back, then settings, then the table. Every edit, delete or header click
' rewrites the whole table file, and CheckExpiration recounts the notice labels afterwards.
' Attachments opened or exported go to the temp folder and are deleted when the form closes.
Imports System.Globalization
Imports System.IO.File
Imports System.Runtime.InteropServices

Public Class Form1

    ''' <summary>
    ''' Table file next to the executable. The first line holds the group names; each further line
    ''' is name|serial|issued|expiry|group|True=filename or False|Base64 data.
    ''' </summary>
    Dim TableFile As String = Application.StartupPath & "\TableData.bin"
    Dim SettingsFilePath As String = Application.StartupPath & "\Settings.ini"
    ''' <summary>
    ''' Temp files written by OpenFile_CurrentRow and DataGridViewToEXCEL, removed in
    ''' Form1_FormClosing.
    ''' </summary>
    Dim FilesToDeleteOnExit As New List(Of String)
    ''' <summary>
    ''' Late-bound Excel application, workbook and sheet set by OpenExcelObject and released at the
    ''' end of DataGridViewToEXCEL.
    ''' </summary>
    Dim APP As Object
    Dim WB As Object
    Dim WS As Object

    ''' <summary>
    ''' Custom label mode: when set, one user-defined threshold and colour pair replaces the five
    ''' standard expiry bands.
    ''' </summary>
    Public IsCustomLabel As Boolean
    Public CustomBackColor As Color
    Public CustomForeColor As Color
    Public CustomNoticeText As String
    Public CustomLabelNoticeDays As Integer

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Recurses through every descendant of Ctrl and sets the non-public DoubleBuffered property by
    ''' reflection, since it cannot be set from outside the control. Ctrl itself is not changed,
    ''' only its children. On Error Resume Next lets a control that rejects the call be skipped
    ''' without stopping the walk.
    ''' </summary>
    Sub SetDoubleBuffering(Ctrl As Control)
        '' Сглаживание изображений (от мерцаний)

        On Error Resume Next

        For i As Integer = 0 To Ctrl.Controls.Count - 1
            GetType(Control).InvokeMember("DoubleBuffered",
            Reflection.BindingFlags.NonPublic Or
            Reflection.BindingFlags.Instance Or
            Reflection.BindingFlags.SetProperty, Nothing, Ctrl.Controls(i), New Object() {True})
            SetDoubleBuffering(Ctrl.Controls(i))
        Next
    End Sub
    Private Sub btnNEW_Click(sender As Object, e As EventArgs) Handles btnNEW.Click
        ClearPanelValues()


    End Sub

    ''' <summary>
    ''' Resets the entry panel for a new record and shows it. The button text "CREATE" is what
    ''' btnCreateNew_Click reads to add a row instead of overwriting one.
    ''' </summary>
    Sub ClearPanelValues()
        tName.Text = ""
        tSerial.Text = ""
        dIssued.Value = Now.Date
        dExp.Value = Now.Date
        Combo.SelectedIndex = -1
        ' Empty tags mean no file is picked and nothing is being cleared; btnCreateNew_Click reads
        ' both.
        btnAddFile.Tag = ""
        btnClearFile.Tag = ""
        LabelSelectedFile.Text = "No File Attached"
        LabelSelectedFile.Image = Nothing

        btnCreateNew.Text = "CREATE"

        PanelNewFile.Visible = True

        btnEdit.Enabled = False
        chkUnlim.Checked = True

    End Sub

    ''' <summary>
    ''' Returns Nothing when the file is missing. The loaded bitmap is copied before the Using block
    ''' disposes it, so the returned image does not keep the file locked.
    ''' </summary>
    Function LoadBitmapFromFile(FileName As String) As Bitmap
        If Not System.IO.File.Exists(FileName) Then Return Nothing
        Using LoadedBitMap As New Bitmap(FileName)
            Return New Drawing.Bitmap(LoadedBitMap)
        End Using
    End Function

    ''' <summary>
    ''' Deletes exported temp files. A file still open in another program makes Delete throw, and
    ''' that file is left behind silently.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If FilesToDeleteOnExit.Count Then
            For Each fName As String In FilesToDeleteOnExit
                If IO.File.Exists(fName) Then
                    Try
                        IO.File.Delete(fName)
                    Catch
                    End Try
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the culture must be set before any date text is parsed, and LoadTable fills
    ''' the grid after LoadSettings has chosen custom or standard colouring.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Set_RUSSIAN_Culture_Info()
        SetDoubleBuffering(Me)
        ' Column 7 holds the Base64 attachment and is never shown.
        DGV.Columns(7).Visible = False

        CopyRightLabel.Text = My.Application.Info.Copyright
        ' The title becomes the product name plus "  Major.Minor.Build". SaveTable later trims a
        ' trailing "*" from it.
        Me.Text = Application.ProductName & String.Format("  {0}.{1}.{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        Me.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)

        LoadSettings()
        LoadTable()
    End Sub

    Sub Set_RUSSIAN_Culture_Info()
        'ИЗМЕНЯЕМ КУЛЬТУРНУЮ ИНФОРМАЦИЮ НА РУССКУЮ, ЧТОБЫ ВЕЗДЕ СТОЯЛА ТОЧКА
        Dim NewCulture = CultureInfo.GetCultureInfo("RU-ru")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(NewCulture.Name) With {
    .NumberFormat = New NumberFormatInfo() With {.NumberDecimalSeparator = "."},
    .DateTimeFormat = New Globalization.DateTimeFormatInfo() With {.DateSeparator = ".", .ShortDatePattern = "dd.MM.yyyy"}
}
    End Sub
    ''' <summary>
    ''' Reads key=value lines. Each key is found by StartsWith, and only the text between the first
    ''' and second "=" is used. If the file is absent, defaults apply and the custom label is
    ''' hidden. Ends by choosing which labels to show and recolouring the grid.
    ''' </summary>
    Sub LoadSettings()

        If System.IO.File.Exists(SettingsFilePath) Then

            Dim SettingText() As String = IO.File.ReadAllLines(SettingsFilePath, System.Text.Encoding.UTF8)

            For Each item As String In SettingText
                If item.Contains("=") AndAlso item.StartsWith("IsCustomLabel") Then
                    ' The string "True" or "False" is converted implicitly to Boolean; any other
                    ' text throws.
                    IsCustomLabel = item.Split(CChar("="))(1)
                End If

                If item.Contains("=") AndAlso item.StartsWith("CustomLabelText") Then
                    CustomNotice.Tag = 0
                    ' Normalises the label prefix: surrounding spaces and trailing colons are
                    ' removed, then ": " is added, so "Due soon:" and "Due soon" both become "Due
                    ' soon: ".
                    CustomNoticeText = item.Split(CChar("="))(1).Trim.TrimEnd(CChar(":")) & ": "
                    CustomNotice.Text = (CustomNoticeText & CustomNotice.Tag)
                End If

                If item.Contains("=") AndAlso item.StartsWith("CustomLabelNoticeDays") Then
                    CustomLabelNoticeDays = item.Split(CChar("="))(1)
                End If

                If item.Contains("=") AndAlso item.StartsWith("CustomLabelBackColor") Then
                    ' The value is "R,G,B", as SaveSettings writes it; "255,0,0" gives opaque red.
                    CustomBackColor = Color.FromArgb(item.Split(CChar("="))(1).Split(CChar(","))(0), item.Split(CChar("="))(1).Split(CChar(","))(1), item.Split(CChar("="))(1).Split(CChar(","))(2))
                    CustomNotice.BackColor = CustomBackColor
                End If

                If item.Contains("=") AndAlso item.StartsWith("CustomLabelForeColor") Then
                    CustomForeColor = Color.FromArgb(item.Split(CChar("="))(1).Split(CChar(","))(0), item.Split(CChar("="))(1).Split(CChar(","))(1), item.Split(CChar("="))(1).Split(CChar(","))(2))
                    CustomNotice.ForeColor = CustomForeColor
                End If
            Next

        Else
            ' Defaults when no settings file exists: standard bands, black on white for the custom
            ' label.
            CustomNotice.Visible = False
            IsCustomLabel = False
            CustomNotice.Tag = 0
            CustomNoticeText = "Custom: "
            CustomNotice.Text = (CustomNoticeText & CustomNotice.Tag)
            CustomNotice.BackColor = Color.White
            CustomNotice.ForeColor = Color.Black
        End If

        If IsCustomLabel Then
            Hide_StandardLabels()
        Else
            Show_StandardLabels()
        End If

        CheckExpiration()

    End Sub

    ''' <summary>
    ''' Writes the same five keys LoadSettings reads. Colours are saved as R,G,B only, so any alpha
    ''' is dropped and reloads as opaque.
    ''' </summary>
    Sub SaveSettings()

        Dim SettingText As New List(Of String)
        SettingText.Add(String.Format("IsCustomLabel={0}", IsCustomLabel))
        SettingText.Add(String.Format("CustomLabelText={0}", CustomNoticeText))
        SettingText.Add(String.Format("CustomLabelNoticeDays={0}", CustomLabelNoticeDays))
        SettingText.Add(String.Format("CustomLabelBackColor={0},{1},{2}", CustomBackColor.R, CustomBackColor.G, CustomBackColor.B))
        SettingText.Add(String.Format("CustomLabelForeColor={0},{1},{2}", CustomForeColor.R, CustomForeColor.G, CustomForeColor.B))
        IO.File.WriteAllLines(SettingsFilePath, SettingText.ToArray)

    End Sub
    ''' <summary>
    ''' Returns True only when the file exists, its rows load and at least one row results. Any
    ''' exception, such as a line with fewer than six fields, shows one message; rows added before
    ''' the bad line stay in the grid. The Finally block recolours the grid on every path that
    ''' opened the file.
    ''' </summary>
    Function LoadTable() As Boolean
        If System.IO.File.Exists(TableFile) Then
            Try
                Dim AllTableData() As String = IO.File.ReadAllLines(TableFile, System.Text.Encoding.UTF8)

                Combo.Items.Clear()
                ' The first line is the group list that fills the combo.
                Combo.Items.AddRange(AllTableData(0).Split(CChar("|")))

                For i As Integer = 1 To AllTableData.Length - 1
                    Dim tFields() As String = AllTableData(i).Split(CChar("|"))

                    Dim tDocName As String = tFields(0)
                    Dim tDocSerial As String = tFields(1)
                    Dim tDateIssued As String = tFields(2)
                    Dim tDateExpire As String = tFields(3)
                    Dim tDocGroup As String = tFields(4)

                    Dim hasFile As Boolean
                    Dim tFileName As String = ""
                    Dim tFileData As String = ""

                    ' Field 5 is "True=filename" or "False". A missing field 6 leaves the data
                    ' empty, and the loop after the rows then resets that row to no attachment.
                    If tFields(5).StartsWith("True") = True Then

                        hasFile = True
                        tFileName = tFields(5).Split(CChar("="))(1)
                        Try
                            tFileData = tFields(6)
                        Catch
                            tFileData = ""
                        End Try
                    Else
                        hasFile = False
                        tFileName = ""
                        tFileData = ""
                    End If

                    DGV.Rows.Add(tDocName, tDocSerial, tDateIssued, tDateExpire, tDocGroup, hasFile, tFileName, tFileData)

                Next

                ' An empty table hides the Excel export and returns False before the button states
                ' are set.
                If DGV.Rows.Count Then
                    btnEXCEL.Visible = True
                Else
                    btnEXCEL.Visible = False
                    Return False
                End If

                If DGV.CurrentRow IsNot Nothing Then
                    btnEdit.Enabled = True
                Else
                    btnEdit.Enabled = False
                End If

                If DGV.CurrentRow IsNot Nothing Then
                    btnDelete.Enabled = True
                Else
                    btnDelete.Enabled = False
                End If

                If DGV.CurrentRow.Cells(5).Value = True Then
                    btnOpenFile.Visible = True
                Else
                    btnOpenFile.Visible = False
                End If

                ' A row only keeps its attachment flag and name while IsFileDataExist confirms the
                ' flag, name and data are all present.
                For Each rD As DataGridViewRow In DGV.Rows
                    If Not IsFileDataExist(rD.Index) Then

                        rD.Cells(5).Value = False
                        rD.Cells(6).Value = ""

                    End If
                Next

                Return True
            Catch ex As Exception
                MsgBox("One or several itens has missing data.", MsgBoxStyle.Exclamation, "Loading table")
            Finally
                CheckExpiration()
            End Try

        End If

        Return False
    End Function
    ''' <summary>
    ''' Rewrites the whole file in the format LoadTable reads. Cell 5 holding True writes "True="
    ''' plus the file name and then the Base64 data; otherwise it writes "False" and an empty last
    ''' field. Success clears the "*" from the title and flashes SavedStatus until Timer1 ticks.
    ''' </summary>
    Sub SaveTable()
        Dim DataToSave As New List(Of String)
        Try
            ' Combo items are cast to String, so every group must be text.
            DataToSave.Add(String.Join("|", Combo.Items.Cast(Of String).ToArray))

            For Each tRow As DataGridViewRow In DGV.Rows
                DataToSave.Add(tRow.Cells(0).Value & "|" _
                               & tRow.Cells(1).Value & "|" _
                               & tRow.Cells(2).Value & "|" _
                               & tRow.Cells(3).Value & "|" _
                               & tRow.Cells(4).Value & "|" _
                               & If(tRow.Cells(5).Value = "True", "True=" & tRow.Cells(6).Value, "False") & "|" _
                               & If(tRow.Cells(5).Value = "True", tRow.Cells(7).Value, ""))
            Next

            IO.File.WriteAllLines(TableFile, DataToSave.ToArray, System.Text.Encoding.UTF8)
            If Me.Text.EndsWith("*") Then
                Me.Text = Me.Text.Trim(CChar("*"))
            End If
            SavedStatus.Visible = True
            ' One-shot: Timer1_Tick hides the status and stops the timer.
            Timer1.Start()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Validates a name and a group, then either adds a row or overwrites the current one,
    ''' depending on the button text set by ClearPanelValues or showEditPanel. The table is saved
    ''' right away.
    ''' </summary>
    Private Sub btnCreateNew_Click(sender As Object, e As EventArgs) Handles btnCreateNew.Click

        If Not tName.Text.Trim = "" Then
            If Not Combo.SelectedIndex = -1 Then


                Dim tDocName As String = tName.Text
                Dim tDocSerial As String = tSerial.Text
                ' Formats as dd.MM.yyyy with padding: day 5, month 3 gives "05.03." plus the
                ' four-digit year.
                Dim tDateIssued As String = String.Format("{0:00}.{1:00}.{2:0000}", dIssued.Value.Day, dIssued.Value.Month, dIssued.Value.Year)
                Dim tDateExpire As String

                ' A checked chkUnlim means an expiry date is stored; unchecked stores the literal
                ' "Unlimited" that CheckExpiration matches.
                If chkUnlim.Checked Then
                    tDateExpire = String.Format("{0:00}.{1:00}.{2:0000}", dExp.Value.Day, dExp.Value.Month, dExp.Value.Year)
                Else
                    tDateExpire = "Unlimited"
                End If


                Dim tDocGroup As String = Combo.SelectedItem
                Dim tFile As String = btnAddFile.Tag
                ' Converts to Boolean: an empty tag gives False, any file gives True.
                Dim hasFile As Boolean = If(tFile = "", 0, 1)
                Dim tFileData As String = ""
                If tFile <> "" Then
                    ' A tag holding the directory separator is a full path just picked in the
                    ' browse dialog, so its bytes are read and only the file name is kept. A tag
                    ' without it is the bare name put there by showEditPanel, so the existing
                    ' Base64 is taken from the current row.
                    If tFile.Contains(IO.Path.DirectorySeparatorChar) Then

                        If System.IO.File.Exists(tFile) Then
                            tFileData = Convert.ToBase64String(IO.File.ReadAllBytes(tFile))
                        Else
                            If Not DGV.CurrentRow.Cells(7).Value = "" Then
                                tFileData = DGV.CurrentRow.Cells(7).Value
                            End If

                        End If

                        tFile = IO.Path.GetFileName(tFile)


                    Else
                        If Not DGV.CurrentRow.Cells(7).Value = "" Then
                            tFileData = DGV.CurrentRow.Cells(7).Value
                        End If
                    End If

                End If

                ' A non-empty clear tag means the stored attachment was removed in
                ' btnClearFile_Click. Emptying the data makes the loop below reset the flag and
                ' name.
                If btnClearFile.Tag <> "" Then tFileData = ""


                Select Case btnCreateNew.Text
                    Case "CREATE"

                        ' A new row is appended, then scrolled into view and selected.
                        DGV.Rows.Add(tDocName, tDocSerial, tDateIssued, tDateExpire, tDocGroup, hasFile, tFile, tFileData)
                        DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
                        DGV.Rows(DGV.Rows.Count - 1).Selected = True

                    Case "Apply changes"

                        With DGV.CurrentRow
                            .Cells(0).Value = tDocName
                            .Cells(1).Value = tDocSerial
                            .Cells(2).Value = tDateIssued
                            .Cells(3).Value = tDateExpire
                            .Cells(4).Value = tDocGroup
                            .Cells(5).Value = hasFile
                            .Cells(6).Value = tFile
                            .Cells(7).Value = tFileData
                        End With

                End Select


                For Each rD As DataGridViewRow In DGV.Rows
                    If Not IsFileDataExist(rD.Index) Then

                        rD.Cells(5).Value = False
                        rD.Cells(6).Value = ""

                    End If
                Next

                ' Saves before refreshing the button states and colours, so the file matches the
                ' grid even if a later step fails.
                SaveTable()

                If DGV.Rows.Count Then
                    btnEXCEL.Visible = True
                    Me.CellClick()
                Else
                    btnEXCEL.Visible = False
                End If


                PanelNewFile.Visible = False
                btnEdit.Enabled = True

                CheckExpiration()
            Else
                MsgBox("Select group from list or create new if missing...")
            End If
        Else
            MsgBox("Enter the Name...")
        End If


    End Sub

    ''' <summary>
    ''' Hides the "saved" indicator one interval after SaveTable started the timer.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        SavedStatus.Visible = False
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row. A row without usable attachment data offers the edit panel
    ''' instead of opening a file.
    ''' </summary>
    Private Sub DGV_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDoubleClick
        If e.RowIndex <> -1 Then
            If IsFileDataExist(DGV.CurrentRow.Index) Then
                OpenFile_CurrentRow()
            Else
                If MsgBox("No files were attached to this table row data." & vbNewLine &
                          "Would you like to add attachment or edit the record?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                    showEditPanel()
                End If
            End If
        End If
    End Sub

    Private Sub btnAddFile_Click(sender As Object, e As EventArgs) Handles btnAddFile.Click

        Using OFD As New OpenFileDialog
            With OFD
                .Title = "Select file..."
                .Filter = "Any file type|*.*"
                .Multiselect = False
                If Not OFD.ShowDialog = DialogResult.OK Then Exit Sub


                ' A full path is stored; btnCreateNew_Click sees the directory separator and reads
                ' the file's bytes. Picking a file also cancels any pending clear.
                btnAddFile.Tag = OFD.FileName
                btnClearFile.Tag = ""
                LabelSelectedFile.Text = IO.Path.GetFileName(OFD.FileName)

            End With
        End Using

    End Sub

    ''' <summary>
    ''' Sets the edit, delete and open-file buttons from the current row. If the entry panel is
    ''' open, the clicked row is loaded into it for editing. On Error Resume Next makes a failed
    ''' cell read skip silently.
    ''' </summary>
    Sub CellClick()

        On Error Resume Next
        If DGV.CurrentRow IsNot Nothing Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            If DGV.CurrentRow.Cells(5).Value = True Then
                btnOpenFile.Visible = True

            Else
                btnOpenFile.Visible = False
            End If
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False

        End If
        If PanelNewFile.Visible = True Then
            showEditPanel()
            btnCreateNew.Text = "Apply changes"

        End If


    End Sub

    ''' <summary>
    ''' Header clicks have row index -1 and are ignored.
    ''' </summary>
    Private Sub DGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        If Not e.RowIndex = -1 Then Me.CellClick()

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

        showEditPanel()

    End Sub

    ''' <summary>
    ''' After confirmation, closes the panel, removes the current row, saves at once and refreshes
    ''' buttons and counts.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        If MsgBox("Remove selected permanently?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            PanelNewFile.Visible = False
            btnEdit.Enabled = True
            With DGV.CurrentRow
                DGV.Rows.Remove(DGV.CurrentRow)
            End With

            SaveTable()

            If DGV.Rows.Count Then
                btnEXCEL.Visible = True
                Me.CellClick()
            Else
                btnEXCEL.Visible = False
                CellClick()
            End If
            CheckExpiration()

        End If


    End Sub

    ''' <summary>
    ''' Clears every entry field, then fills them from the current row and switches the button to
    ''' "Apply changes". On Error Resume Next lets a cell that fails to convert, such as a non-date
    ''' in cell 2, be skipped without stopping the rest.
    ''' </summary>
    Sub showEditPanel()
        On Error Resume Next
        With DGV.CurrentRow
            tName.Text = ""
            tSerial.Text = ""
            dIssued.Value = Now.Date
            dExp.Value = Now.Date
            Combo.SelectedIndex = -1
            btnAddFile.Tag = ""
            btnClearFile.Tag = ""
            LabelSelectedFile.Text = "No File Attached"
            LabelSelectedFile.Image = Nothing
            chkUnlim.Checked = True

            'DISPLAY DATA
            tName.Text = .Cells(0).Value
            tSerial.Text = .Cells(1).Value
            dIssued.Value = .Cells(2).Value
            ' Expiry text equal to the Unlimited label's text unchecks chkUnlim, so the date
            ' picker is hidden.
            If .Cells(3).Value = tUnlimited.Text Then
                chkUnlim.Checked = False
                dExp.Value = Now
            Else
                chkUnlim.Checked = True
                dExp.Value = .Cells(3).Value
            End If
            Combo.SelectedItem = .Cells(4).Value
            If .Cells(5).Value = True Then
                ' The tag gets the bare file name with no directory separator. btnCreateNew_Click
                ' treats that as "keep the stored data".
                btnAddFile.Tag = .Cells(6).Value
                LabelSelectedFile.Text = IO.Path.GetFileName(.Cells(6).Value)
            End If
            btnCreateNew.Text = "Apply changes"

            PanelNewFile.Visible = True

            btnEdit.Enabled = False

        End With
    End Sub
    Private Sub btnClearFile_Click(sender As Object, e As EventArgs) Handles btnClearFile.Click

        ' Only a stored attachment, which has no directory separator, is recorded as cleared.
        ' Clearing a freshly browsed path just forgets it.
        If btnAddFile.Tag <> "" And Not btnAddFile.Tag.ToString.Contains(IO.Path.DirectorySeparatorChar) = True Then
            btnClearFile.Tag = btnAddFile.Tag
        Else
            btnClearFile.Tag = ""
        End If
        btnAddFile.Tag = ""
        LabelSelectedFile.Image = Nothing
        LabelSelectedFile.Text = "No File Attached"
    End Sub

    ''' <summary>
    ''' Discards the panel input and closes the panel without touching the grid.
    ''' </summary>
    Private Sub btnCancelNew_Click(sender As Object, e As EventArgs) Handles btnCancelNew.Click
        ClearPanelValues()
        PanelNewFile.Visible = False
        btnEdit.Enabled = True

    End Sub

    ''' <summary>
    ''' True only when the flag cell is True and both the file name and the Base64 cells are
    ''' non-empty.
    ''' </summary>
    Function IsFileDataExist(DGV_RowIndex As Integer) As Boolean
        If DGV.Rows(DGV_RowIndex).Cells(5).Value = True AndAlso
           Not DGV.Rows(DGV_RowIndex).Cells(6).Value = "" AndAlso
           Not DGV.Rows(DGV_RowIndex).Cells(7).Value = "" Then

            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Decodes the row's Base64 into a temp file named after the stored file name and opens it with
    ''' its associated program. The same name is reused, so an open copy blocks the write and the
    ''' catch message appears.
    ''' </summary>
    Sub OpenFile_CurrentRow()

        If IsFileDataExist(DGV.CurrentRow.Index) Then
            Try
                Dim tTempFile As String = (IO.Path.GetTempPath & DGV.CurrentRow.Cells(6).Value)
                Dim Base As Byte() = Convert.FromBase64String(DGV.CurrentRow.Cells(7).Value)

                IO.File.WriteAllBytes(tTempFile, Base)
                If IO.File.Exists(tTempFile) Then
                    ' Recorded for deletion only after a successful write and launch.
                    Process.Start(tTempFile)
                    FilesToDeleteOnExit.Add(tTempFile)
                Else
                    MsgBox("Cannot export selected file." & vbNewLine &
                           "Please contact to author for assistance.", MsgBoxStyle.Exclamation)
                End If

            Catch ex As Exception
                MsgBox("Cannot ectract file from DataBase. Such error could be due to this file is opened in present time." & vbNewLine &
                           "Please contact to author for assistance.", MsgBoxStyle.Exclamation)
            End Try
        Else
            MsgBox("No files were attached to this table row data.", MsgBoxStyle.Exclamation)
        End If
    End Sub
    Private Sub btnOpenFile_Click(sender As Object, e As EventArgs) Handles btnOpenFile.Click
        OpenFile_CurrentRow()
    End Sub

    ''' <summary>
    ''' GC.Collect after export helps finalise the released Excel COM wrappers.
    ''' </summary>
    Private Sub btnEXCEL_Click(sender As Object, e As EventArgs) Handles btnEXCEL.Click
        DataGridViewToEXCEL(DGV)
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Custom mode shows only CustomNotice; Show_StandardLabels is its exact inverse.
    ''' </summary>
    Sub Hide_StandardLabels()
        UnlimitedNotice.Visible = False
        OneYearNotice.Visible = False
        OneMonthNotice.Visible = False
        TwoWeeksNotice.Visible = False
        ExpNotice.Visible = False
        CustomNotice.Visible = True
    End Sub

    Sub Show_StandardLabels()
        UnlimitedNotice.Visible = True
        OneYearNotice.Visible = True
        OneMonthNotice.Visible = True
        TwoWeeksNotice.Visible = True
        ExpNotice.Visible = True
        CustomNotice.Visible = False
    End Sub

    ''' <summary>
    ''' Copies the five visible text columns with headers through the clipboard into an Excel
    ''' template, using late-bound COM. On success Excel is made visible and left open for the user.
    ''' On failure the columns are restored and FIN closes the workbook and quits Excel. In both
    ''' cases the COM references are released.
    ''' </summary>
    Sub DataGridViewToEXCEL(DGV As DataGridView)

        ' The template comes from the embedded resource and is written to the temp folder under a
        ' time-stamped name, then queued for deletion on exit.
        Dim tFN As String = IO.Path.GetTempPath & String.Format("\List of Documents{0}.xltx", Now.ToString("ddmmyyyyhhmmss"))
        IO.File.WriteAllBytes(tFN, My.Resources.Excel)
        FilesToDeleteOnExit.Add(tFN)

        Try
            OpenExcelObject(tFN, "List of Documents")


            ' Remembers the selected row so it can be reselected after SelectAll; with no selected
            ' row this throws and the catch path runs.
            Dim i As Integer = DGV.SelectedRows(0).Index

            ' Hidden columns are left out of the clipboard text, so only columns A to E reach the
            ' sheet.
            DGV.Columns(5).Visible = False
            DGV.Columns(6).Visible = False
            DGV.Columns(7).Visible = False

            DGV.MultiSelect = True
            DGV.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            DGV.SelectAll()
            Dim pasteData As String = TryCast(DGV.GetClipboardContent().GetData(DataFormats.UnicodeText), String)
            ' Mono's grid also copies its hidden row header and the hidden columns, so there only the
            ' five text columns are kept, as the grid copies them on Windows.
            If pasteData.StartsWith(vbTab) Then pasteData = String.Join(vbLf, pasteData.Split(CChar(vbLf)).Select(Function(l) String.Join(vbTab, l.TrimEnd(CChar(vbCr)).Split(CChar(vbTab)).Skip(1).Take(5))))
            Clipboard.SetText(pasteData, TextDataFormat.UnicodeText)
            DGV.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
            DGV.MultiSelect = False
            ' Mono keeps the other rows selected when MultiSelect is turned off.
            DGV.ClearSelection()
            DGV.Rows(i).Selected = True

            ' Column A holds the document names and is made bold before pasting.
            WS.Range("A:A").Font.Bold = True
            WS.Range("A1").Select()
            WS.Paste()

            WS.Range("A1").Select()
            ' The header row plus one line per row: 10 rows give $A$1:$E$11.
            WS.PageSetup.PrintArea = ("$A$1:$E$" & (DGV.Rows.Count + 1))

            Clipboard.Clear()
            DGV.Columns(5).Visible = True
            DGV.Columns(6).Visible = True
            DGV.Columns(7).Visible = False

        Catch ex As Exception
            DGV.Columns(5).Visible = True
            DGV.Columns(6).Visible = True
            DGV.Columns(7).Visible = False

            MsgBox(ex.Message.ToString)

            GoTo FIN
        End Try

        ' Success path: screen updates are turned back on and Excel is shown before the references
        ' are released.
        APP.ScreenUpdating = True
        APP.DisplayAlerts = False
        APP.Visible = True

        ' The order is sheet, then workbook, then application, so no child object outlives its
        ' parent.
        If Marshal.IsComObject(WS) Then Marshal.ReleaseComObject(WS)
        If Marshal.IsComObject(WB) Then Marshal.ReleaseComObject(WB)
        If Marshal.IsComObject(APP) Then Marshal.ReleaseComObject(APP)

        APP = Nothing
        WB = Nothing
        WS = Nothing

        GC.Collect()
        Exit Sub
' Error path: the workbook is closed with the save flag set and Excel is quit before release.
FIN:
        WB.Close(True)
        APP.Quit()

        If Marshal.IsComObject(WS) Then Marshal.ReleaseComObject(WS)
        If Marshal.IsComObject(WB) Then Marshal.ReleaseComObject(WB)
        If Marshal.IsComObject(APP) Then Marshal.ReleaseComObject(APP)

        APP = Nothing
        WB = Nothing
        WS = Nothing

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Starts a hidden Excel instance and opens the named worksheet. Updates and alerts are off
    ''' until DataGridViewToEXCEL turns them back on.
    ''' </summary>
    Private Sub OpenExcelObject(FilePath As String, WorksheetName As String)

        APP = CreateObject("Excel.Application")
        WB = APP.Workbooks.Open(FilePath)
        WS = WB.Worksheets(WorksheetName)

        APP.Visible = False
        APP.ScreenUpdating = False
        APP.DisplayAlerts = False
    End Sub
    ''' <summary>
    ''' Maps a 1-based column number to Excel letters for numbers 1 to 702 (A to ZZ); anything else
    ''' gives "-". For example, 28 gives iAlpha 27; 27 \ 26 = 1 gives "A" and 27 Mod 26 = 1 gives
    ''' "B", so "AB".
    ''' </summary>
    Private Function ConvertToLetter(num As Integer) As String

        Dim iAlpha As Integer
        Dim iRemainder As Integer
        Dim sCol As String

        iAlpha = num - 1
        iRemainder = iAlpha

        If iAlpha < 0 Or iAlpha >= 702 Then
            sCol = "-"
        Else
            If iAlpha < 26 Then
                sCol = Chr(iRemainder + 65)
            Else
                sCol = Chr((iAlpha \ 26) + 64)
                iRemainder = iAlpha Mod 26
                sCol = sCol & Chr(iRemainder + 65)
            End If
        End If

        ConvertToLetter = sCol

    End Function
    ''' <summary>
    ''' Fills the Manage form's list with the non-blank groups, preselects the current one and shows
    ''' it modally. The form is disposed afterwards so the next open starts with an empty list.
    ''' </summary>
    Private Sub btnManageGroups_Click(sender As Object, e As EventArgs) Handles btnManageGroups.Click

        For Each tG As String In Combo.Items
            If Not tG.Trim = "" Then Manage.ListBox1.Items.Add(tG)
        Next
        Manage.ListBox1.SelectedIndex = Combo.SelectedIndex
        Manage.LastSelected = Combo.SelectedItem
        Manage.ShowDialog()
        Manage.Dispose()
    End Sub

    Private Sub СправкаToolStripButton_Click(sender As Object, e As EventArgs) Handles СправкаToolStripButton.Click
        MsgBox(Application.ProductName & vbNewLine &
               "Version " & Application.ProductVersion & vbNewLine & vbNewLine &
               "This App made to control expirations of your documents and certificates, and mostly helpful for seamen, but could be used in any scenario." & vbNewLine & vbNewLine &
               "Programmed by: Alex Sample" & vbNewLine &
               "Idea and testing: Chris Example" & vbNewLine & vbNewLine &
               My.Application.Info.Copyright,
               MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.SystemModal, "About...")
    End Sub

    ''' <summary>
    ''' Each header click saves the table, so the row order the grid shows is what gets written.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Me.SaveTable()
    End Sub

    ''' <summary>
    ''' Exactly one of the date picker and the Unlimited label is visible.
    ''' </summary>
    Private Sub chkUnlim_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnlim.CheckedChanged
        dExp.Visible = chkUnlim.Checked
        tUnlimited.Visible = Not dExp.Visible
    End Sub

    ''' <summary>
    ''' Settings are reloaded after the dialog closes, so colours and mode changes apply to the grid
    ''' at once.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        frmSettings.ShowDialog(Me)
        frmSettings.Dispose()
        LoadSettings()
        CheckExpiration()
        ' Mono does not repaint a row when its DefaultCellStyle changes.
        DGV.Invalidate()
    End Sub

    ''' <summary>
    ''' Resets every row to black on white, then colours it and counts it in the matching notice
    ''' label's Tag. Counts are shown in the custom label or in the five standard labels, depending
    ''' on IsCustomLabel.
    ''' </summary>
    Sub CheckExpiration()

        ExpNotice.Tag = 0
        OneYearNotice.Tag = 0
        OneMonthNotice.Tag = 0
        TwoWeeksNotice.Tag = 0
        UnlimitedNotice.Tag = 0
        CustomNotice.Tag = 0

        Dim days As Integer
        If DGV.Rows.Count Then
            For Each row As DataGridViewRow In DGV.Rows

                DGV.Rows(row.Index).DefaultCellStyle.BackColor = Color.White
                DGV.Rows(row.Index).DefaultCellStyle.ForeColor = Color.Black

                With row.Cells(3)

                    ' Custom mode colours any row whose days left are at or below
                    ' CustomLabelNoticeDays, expired rows included. "Unlimited" rows are skipped
                    ' and not counted.
                    If IsCustomLabel Then '//////////CUSTOM ONLY///////////////
                        If Not .Value.ToString.Trim.Length = 0 Then
                            If .Value.ToString <> "Unlimited" AndAlso IsDate(Convert.ToDateTime(.Value.ToString)) Then
                                ' Whole days from now to the expiry; a past date gives a negative
                                ' number.
                                days = CType(DateDiff(DateInterval.Day, Now, Convert.ToDateTime(.Value)), Integer)
                            Else
                                days = 0
                                Continue For
                            End If
                        End If


                        Select Case days
                            Case Is <= CustomLabelNoticeDays 'displayed days count for custom label
                                DGV.Rows(row.Index).DefaultCellStyle.BackColor = CustomBackColor
                                DGV.Rows(row.Index).DefaultCellStyle.ForeColor = CustomForeColor

                                CustomNotice.Tag += 1
                        End Select
                    Else

                        If Not .Value.ToString.Trim.Length = 0 Then
                            If .Value.ToString <> "Unlimited" AndAlso IsDate(Convert.ToDateTime(.Value.ToString)) Then
                                days = CType(DateDiff(DateInterval.Day, Now, Convert.ToDateTime(.Value)), Integer)
                            Else
                                DGV.Rows(row.Index).DefaultCellStyle.BackColor = UnlimitedNotice.BackColor
                                DGV.Rows(row.Index).DefaultCellStyle.ForeColor = UnlimitedNotice.ForeColor

                                UnlimitedNotice.Tag += 1
                                Continue For
                            End If
                        End If



                        ' Cases are tested in order, so a shared boundary goes to the first match:
                        ' 30 days counts as one year, 14 as one month. 10 days falls in the
                        ' two-week band, -3 is expired, and more than 365 matches nothing, so the
                        ' row stays white and uncounted.
                        Select Case days
                            Case 30 To 365
                                DGV.Rows(row.Index).DefaultCellStyle.BackColor = OneYearNotice.BackColor
                                DGV.Rows(row.Index).DefaultCellStyle.ForeColor = OneYearNotice.ForeColor

                                OneYearNotice.Tag += 1

                            Case 14 To 30
                                DGV.Rows(row.Index).DefaultCellStyle.BackColor = OneMonthNotice.BackColor
                                DGV.Rows(row.Index).DefaultCellStyle.ForeColor = OneMonthNotice.ForeColor

                                OneMonthNotice.Tag += 1

                            Case 0 To 14
                                DGV.Rows(row.Index).DefaultCellStyle.BackColor = TwoWeeksNotice.BackColor
                                DGV.Rows(row.Index).DefaultCellStyle.ForeColor = TwoWeeksNotice.ForeColor

                                TwoWeeksNotice.Tag += 1

                            Case Is < 0
                                DGV.Rows(row.Index).DefaultCellStyle.BackColor = ExpNotice.BackColor
                                DGV.Rows(row.Index).DefaultCellStyle.ForeColor = ExpNotice.ForeColor

                                ExpNotice.Tag += 1

                        End Select
                    End If

                End With
            Next

        End If
        ' In the labels, "&&" displays a single "&" because a single one would be taken as a
        ' mnemonic marker.
        TotalNotice.Text = "Total:  " & DGV.Rows.Count
        If IsCustomLabel Then
            CustomNotice.Text = CustomNoticeText & CustomNotice.Tag

        Else
            UnlimitedNotice.Text = "Unlimited:  " & UnlimitedNotice.Tag
            OneYearNotice.Text = "1 Year && Less:  " & OneYearNotice.Tag
            OneMonthNotice.Text = "1 Month && Less:  " & OneMonthNotice.Tag
            TwoWeeksNotice.Text = "2 Weeks && Less:  " & TwoWeeksNotice.Tag
            ExpNotice.Text = "Expired:  " & ExpNotice.Tag
        End If


    End Sub

End Class
