' Stand-in for OpenOffice, the office suite that the program drives through its automation
' bridge, which can't be had here (no COM on Mono). It holds only the members the program calls:
' cells keep what is written into them, a cell range really sorts its rows, and what an office
' window would show goes to standard output.

<System.Runtime.InteropServices.ProgId("com.sun.star.ServiceManager")>
Public Class ServiceManager

    Public Function createInstance(ByVal sName As String) As Object
        If sName = "com.sun.star.frame.Desktop" Then Return New Desktop()
        Throw New ArgumentException("Unknown service: " & sName)
    End Function

    Public Function Bridge_GetStruct(ByVal sName As String) As Object
        Select Case sName
            Case "com.sun.star.beans.PropertyValue" : Return New PropertyValue()
            Case "com.sun.star.table.TableSortField" : Return New TableSortField()
        End Select
        Throw New ArgumentException("Unknown struct: " & sName)
    End Function

End Class

Public Class PropertyValue
    Public Name As String
    Public Value As Object
End Class

Public Class TableSortField
    Public Field As Integer
    Public IsAscending As Boolean = True
End Class

Public Class Desktop

    Public Function loadComponentFromURL(ByVal sURL As String, ByVal sTarget As String, ByVal nSearchFlags As Integer, ByVal aArgs As Object()) As Object
        Select Case sURL
            Case "private:factory/swriter" : Return New TextDocument()
            Case "private:factory/scalc" : Return New SpreadsheetDocument()
        End Select
        Throw New ArgumentException("Cannot load: " & sURL)
    End Function

    ' Ends the office; the stand-in has no window or process of its own to close.
    Public Sub terminate()
    End Sub

End Class

Public Class TextDocument

    Private ReadOnly oText As New Text()

    Public Function getText() As Text
        Return oText
    End Function

End Class

Public Class Text

    Public Sub setString(ByVal sText As String)
        Console.WriteLine(sText)
    End Sub

End Class

Public Class SpreadsheetDocument

    Private ReadOnly oSheets As New Sheets()

    Public Function getSheets() As Sheets
        Return oSheets
    End Function

End Class

Public Class Sheets

    Private ReadOnly aSheets() As Sheet = {New Sheet()}

    Public Function getByIndex(ByVal nIndex As Integer) As Sheet
        Return aSheets(nIndex)
    End Function

End Class

Public Class Sheet

    Private ReadOnly oCells As New Dictionary(Of String, Cell)

    Public Function getCellByPosition(ByVal nColumn As Integer, ByVal nRow As Integer) As Cell
        Dim sKey As String = nColumn & "," & nRow
        If Not oCells.ContainsKey(sKey) Then oCells(sKey) = New Cell()
        Return oCells(sKey)
    End Function

    ' A range by its A1 name, such as "A2:B5".
    Public Function getCellRangeByName(ByVal sName As String) As CellRange
        Dim sEnds() As String = sName.Split(":"c)
        Dim nStart() As Integer = ParseAddress(sEnds(0))
        Dim nEnd() As Integer = ParseAddress(sEnds(sEnds.Length - 1))
        Return New CellRange(Me, nStart(0), nStart(1), nEnd(0), nEnd(1))
    End Function

    ' Zero-based column and row of an address such as "B5".
    Private Shared Function ParseAddress(ByVal sAddress As String) As Integer()
        Dim nColumn As Integer = 0
        Dim i As Integer = 0
        Do While Char.IsLetter(sAddress(i))
            nColumn = nColumn * 26 + Asc(Char.ToUpper(sAddress(i))) - Asc("A") + 1
            i += 1
        Loop
        Return {nColumn - 1, CInt(sAddress.Substring(i)) - 1}
    End Function

End Class

Public Class Cell

    Friend Value As Object

    Public Sub setString(ByVal sText As String)
        Value = sText
    End Sub

    Public Sub setValue(ByVal nValue As Double)
        Value = nValue
    End Sub

End Class

Public Class CellRange

    Private ReadOnly oSheet As Sheet
    Private ReadOnly nLeft, nTop, nRight, nBottom As Integer

    Friend Sub New(ByVal oSheet As Sheet, ByVal nLeft As Integer, ByVal nTop As Integer, ByVal nRight As Integer, ByVal nBottom As Integer)
        Me.oSheet = oSheet
        Me.nLeft = nLeft
        Me.nTop = nTop
        Me.nRight = nRight
        Me.nBottom = nBottom
    End Sub

    ' Reorders the rows by the descriptor's SortFields, each a column of the range; then shows them.
    Public Sub sort(ByVal aDescriptor As Object())
        Dim aRows As New List(Of Object())
        For nRow As Integer = nTop To nBottom
            Dim aRow(nRight - nLeft) As Object
            For nColumn As Integer = nLeft To nRight
                aRow(nColumn - nLeft) = oSheet.getCellByPosition(nColumn, nRow).Value
            Next
            aRows.Add(aRow)
        Next

        Dim oCompare As IComparer(Of Object) = Comparer(Of Object).Create(AddressOf CompareCells)
        Dim oOrdered As IOrderedEnumerable(Of Object()) = aRows.OrderBy(Function(aRow) 0)
        For Each oProperty As PropertyValue In aDescriptor
            If oProperty.Name <> "SortFields" Then Continue For
            For Each oField As TableSortField In oProperty.Value
                Dim nField As Integer = oField.Field
                If oField.IsAscending Then
                    oOrdered = oOrdered.ThenBy(Function(aRow) aRow(nField), oCompare)
                Else
                    oOrdered = oOrdered.ThenByDescending(Function(aRow) aRow(nField), oCompare)
                End If
            Next
        Next

        Dim nTarget As Integer = nTop
        For Each aRow As Object() In oOrdered.ToList()
            For nColumn As Integer = nLeft To nRight
                oSheet.getCellByPosition(nColumn, nTarget).Value = aRow(nColumn - nLeft)
            Next
            Console.WriteLine(String.Join(vbTab, aRow))
            nTarget += 1
        Next
    End Sub

    ' Numbers by value, anything else by its text.
    Private Shared Function CompareCells(ByVal oA As Object, ByVal oB As Object) As Integer
        If TypeOf oA Is Double AndAlso TypeOf oB Is Double Then Return CDbl(oA).CompareTo(CDbl(oB))
        Return String.Compare(CStr(oA), CStr(oB))
    End Function

End Class
