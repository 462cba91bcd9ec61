' Stands in for Microsoft Excel, which is not on this machine. CreateObject("Excel.Application")
' finds Application below by its ProgId. Only the members that ExpireDateMonitor calls through
' late binding are here: a workbook is read from its file, the clipboard is pasted into cells and,
' once the application is made visible, every sheet of each open workbook is written to standard
' output. Nothing is written back to a file.

<ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks
    Public ScreenUpdating As Boolean = True
    Public DisplayAlerts As Boolean = True
    Private mVisible As Boolean

    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(value As Boolean)
            mVisible = value
            If value Then
                For Each WB As Workbook In Workbooks.OpenWorkbooks
                    For Each WS As Worksheet In WB.Sheets
                        WS.Show()
                    Next
                Next
            End If
        End Set
    End Property

    Public Sub Quit()
        Workbooks.OpenWorkbooks.Clear()
    End Sub
End Class

Public Class Workbooks
    Friend ReadOnly OpenWorkbooks As New List(Of Workbook)

    ''' <summary>
    ''' Reads the sheet names of the workbook at Path from its xl/workbook.xml. Fails when the file
    ''' is missing or is not a workbook package.
    ''' </summary>
    Public Function Open(Path As String) As Workbook
        Dim WB As New Workbook(Me)
        Using Zip As New ZipArchive(IO.File.OpenRead(Path), ZipArchiveMode.Read)
            Dim Entry As ZipArchiveEntry = Zip.GetEntry("xl/workbook.xml")
            If Entry Is Nothing Then Throw New COMException("'" & Path & "' is not a workbook.")
            Using S As IO.Stream = Entry.Open()
                For Each Sheet As XElement In XDocument.Load(S).Descendants().Where(Function(x) x.Name.LocalName = "sheet")
                    WB.Sheets.Add(New Worksheet(Sheet.Attribute("name").Value))
                Next
            End Using
        End Using
        OpenWorkbooks.Add(WB)
        Return WB
    End Function
End Class

Public Class Workbook
    Friend ReadOnly Sheets As New List(Of Worksheet)
    Private ReadOnly Owner As Workbooks

    Friend Sub New(Owner As Workbooks)
        Me.Owner = Owner
    End Sub

    Public Function Worksheets(Name As String) As Worksheet
        Dim WS As Worksheet = Sheets.Find(Function(s) s.Name = Name)
        If WS Is Nothing Then Throw New COMException("Subscript out of range: no sheet '" & Name & "'.")
        Return WS
    End Function

    Public Sub Close(SaveChanges As Boolean)
        Owner.OpenWorkbooks.Remove(Me)
    End Sub
End Class

Public Class Worksheet
    Public ReadOnly Name As String
    Public ReadOnly PageSetup As New PageSetup
    ' Cell values by row, then by column, both counted from 1.
    Friend ReadOnly Cells As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, String))
    Friend ReadOnly BoldRanges As New List(Of String)
    Friend SelectedRow As Integer = 1
    Friend SelectedColumn As Integer = 1

    Friend Sub New(Name As String)
        Me.Name = Name
    End Sub

    Public Function Range(Address As String) As Range
        Return New Range(Me, Address)
    End Function

    ''' <summary>
    ''' Puts the clipboard's text, rows split at line ends and cells at tabs, into the cells from
    ''' the selected cell on.
    ''' </summary>
    Public Sub Paste()
        Dim Lines() As String = Clipboard.GetText().Replace(vbCrLf, vbLf).TrimEnd(CChar(vbLf)).Split(CChar(vbLf))
        For r As Integer = 0 To Lines.Length - 1
            Dim Values() As String = Lines(r).Split(CChar(vbTab))
            For c As Integer = 0 To Values.Length - 1
                If Not Cells.ContainsKey(SelectedRow + r) Then Cells(SelectedRow + r) = New SortedDictionary(Of Integer, String)
                Cells(SelectedRow + r)(SelectedColumn + c) = Values(c)
            Next
        Next
    End Sub

    Friend Sub Show()
        Console.WriteLine("Sheet: " & Name)
        For Each Row In Cells
            Console.WriteLine(String.Join(vbTab, Row.Value.Select(Function(c) ColumnLetters(c.Key) & Row.Key & "=" & c.Value)))
        Next
        Console.WriteLine("Bold: " & String.Join(" ", BoldRanges))
        Console.WriteLine("Print area: " & PageSetup.PrintArea)
    End Sub

    Friend Shared Function ColumnLetters(Column As Integer) As String
        ColumnLetters = ""
        Do While Column > 0
            ColumnLetters = Chr(65 + (Column - 1) Mod 26) & ColumnLetters
            Column = (Column - 1) \ 26
        Loop
    End Function
End Class

Public Class Range
    Public ReadOnly Font As Font
    Private ReadOnly Sheet As Worksheet
    Private ReadOnly Address As String

    Friend Sub New(Sheet As Worksheet, Address As String)
        Me.Sheet = Sheet
        Me.Address = Address
        Font = New Font(Sheet, Address)
    End Sub

    ''' <summary>
    ''' Makes the range's top left cell the one that Paste starts from. A column such as "A:A"
    ''' starts at its first row.
    ''' </summary>
    Public Sub [Select]()
        Dim M As Match = Regex.Match(Address, "^\$?([A-Z]+)\$?(\d*)")
        Sheet.SelectedColumn = 0
        For Each L As Char In M.Groups(1).Value
            Sheet.SelectedColumn = Sheet.SelectedColumn * 26 + Asc(L) - 64
        Next
        Sheet.SelectedRow = If(M.Groups(2).Value = "", 1, CInt(M.Groups(2).Value))
    End Sub
End Class

Public Class Font
    Private ReadOnly Sheet As Worksheet
    Private ReadOnly Address As String

    Friend Sub New(Sheet As Worksheet, Address As String)
        Me.Sheet = Sheet
        Me.Address = Address
    End Sub

    Public Property Bold As Boolean
        Get
            Return Sheet.BoldRanges.Contains(Address)
        End Get
        Set(value As Boolean)
            Sheet.BoldRanges.Remove(Address)
            If value Then Sheet.BoldRanges.Add(Address)
        End Set
    End Property
End Class

Public Class PageSetup
    Public PrintArea As String = ""
End Class
