''' <summary>
''' Drives the office through the desktop and service manager that ConnectOpenOffice sets, so each
''' example needs a connect first and throws once DisconnectOpenOffice clears them. One opens a new
''' text document and writes a greeting; the other fills a new spreadsheet with a header and four
''' fruit rows, then sorts them.
''' </summary>
Module OOo_Examples

    Public Sub HelloWorldExample()
        Dim oArgs() As Object = {}
        Dim oDoc As Object = oDesktop.loadComponentFromURL("private:factory/swriter", "_blank", 0, oArgs)
        oDoc.getText().setString("Hello World")
    End Sub

    Public Sub CalcSortingExample()
        Dim oArgs() As Object = {}
        Dim oDoc As Object = oDesktop.loadComponentFromURL("private:factory/scalc", "_blank", 0, oArgs)
        Dim oSheet As Object = oDoc.getSheets().getByIndex(0)
        Dim sFruits() As String = {"Laranja", "Banana", "Uva", "Pera"}
        Dim nQuantities() As Double = {12, 40, 7, 25}
        oSheet.getCellByPosition(0, 0).setString("Fruta")
        oSheet.getCellByPosition(1, 0).setString("Quantidade")
        For i As Integer = 0 To 3
            oSheet.getCellByPosition(0, i + 1).setString(sFruits(i))
            oSheet.getCellByPosition(1, i + 1).setValue(nQuantities(i))
        Next

        ' Sort the data rows, below the header, by the quantity column (the range's second).
        Dim oSortFields(0) As Object
        oSortFields(0) = oServiceManager.Bridge_GetStruct("com.sun.star.table.TableSortField")
        oSortFields(0).Field = 1
        oSortFields(0).IsAscending = True
        Dim oSortDesc(0) As Object
        oSortDesc(0) = oServiceManager.Bridge_GetStruct("com.sun.star.beans.PropertyValue")
        oSortDesc(0).Name = "SortFields"
        oSortDesc(0).Value = oSortFields
        ' A2:B5 covers just the four data rows, so the header in row 1 stays put; ascending on 12,
        ' 40, 7, 25 gives Uva, Laranja, Pera, Banana.
        oSheet.getCellRangeByName("A2:B5").sort(oSortDesc)
    End Sub

End Module
