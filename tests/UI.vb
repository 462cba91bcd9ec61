<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that a test opens, in their order, the way a user would, so that
''' no test hangs on one. A window with no answer left is closed. Messages keeps the text of
''' every message box, Errors what went wrong in an answer.
''' </summary>
Friend Class Answers
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Errors As New List(Of Exception)
    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    Private ReadOnly Seen As New List(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Sub New(ParamArray Steps() As Action(Of Form))
        For Each S In Steps
            Pending.Enqueue(S)
        Next
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If F.Modal AndAlso Not Seen.Contains(F) Then
                Seen.Add(F)
                ' A dialog shown again, such as a ColorDialog's window, is a new window to answer.
                AddHandler F.VisibleChanged, Sub() Seen.Remove(F)
                Dim Text As FieldInfo = F.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If Text IsNot Nothing Then Messages.Add(Text.GetValue(F))
                ' The answer runs after this tick, so a window that it opens is answered too.
                If Pending.Count Then F.BeginInvoke(New Action(Of Form, Action(Of Form))(AddressOf Run), F, Pending.Dequeue()) Else F.Close()
            End If
        Next
    End Sub

    Private Sub Run(F As Form, Answer As Action(Of Form))
        Try
            Answer(F)
        Catch ex As Exception
            Errors.Add(ex)
            F.Close()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
        Assert.Empty(Errors)
    End Sub
End Class

''' <summary>Each test ends with Form1 closed and the files it wrote removed.</summary>
Public MustInherit Class FormTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub
End Class

''' <summary>
''' Starts Form1 as the program does and acts on it as a user does.
''' </summary>
Friend Module UI
    Public ReadOnly TableFile As String = Application.StartupPath & "\TableData.bin"
    Public ReadOnly SettingsFile As String = Application.StartupPath & "\Settings.ini"

    ''' <summary>The expiry or issue date Days days from today, as the table stores it.</summary>
    Function Day(Days As Integer) As String
        Return Today.AddDays(Days).ToString("dd.MM.yyyy")
    End Function

    ''' <summary>
    ''' Writes TableData.bin from Lines (none: no file) and shows the default Form1, as the
    ''' program's start does.
    ''' </summary>
    Function Start(ParamArray Lines() As String) As Form1
        If Lines.Length Then File.WriteAllLines(TableFile, Lines) Else File.Delete(TableFile)
        Dim F As Form1 = ExpireDateMonitor.My.MyProject.Forms.Form1
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>Closes Form1 as a user does and removes the files that the test left.</summary>
    Sub Finish()
        ExpireDateMonitor.My.MyProject.Forms.Form1.Close()
        ExpireDateMonitor.My.MyProject.Forms.Form1 = Nothing
        File.Delete(TableFile)
        File.Delete(SettingsFile)
    End Sub

    ''' <summary>Presses the button of window F whose text is Text.</summary>
    Sub Press(F As Control, Text As String)
        For Each C As Control In F.Controls
            If TypeOf C Is Button AndAlso C.Text.Replace("&", "") = Text Then
                CType(C, Button).PerformClick()
                Exit Sub
            End If
            Press(C, Text)
        Next
    End Sub

    ''' <summary>
    ''' Clicks (or double-clicks) the grid's cell at Column and Row with the left mouse button;
    ''' Row -1 is the column header.
    ''' </summary>
    Sub Click(DGV As DataGridView, Column As Integer, Row As Integer, Optional Twice As Boolean = False)
        Dim R As Rectangle = DGV.GetCellDisplayRectangle(Column, Row, False)
        Dim E As New MouseEventArgs(MouseButtons.Left, If(Twice, 2, 1), R.X + R.Width \ 2, R.Y + R.Height \ 2, 0)
        For Each Name As String In {"OnMouseDown", "OnMouseUp", If(Twice, "OnMouseDoubleClick", "OnMouseClick")}
            GetType(Control).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(DGV, {E})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>The grid's text columns, row by row, each row joined with "|".</summary>
    Function Rows(F As Form1) As String()
        Return F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) String.Join("|", R.Cells.Cast(Of DataGridViewCell).Take(5).Select(Function(C) C.Value))).ToArray()
    End Function
End Module
