' The program's jobs, run through its own modules as Form1 joins them, with the office stand-in.
Public Class Form1Tests

    ''' <summary>
    ''' Runs one example between a connect and a disconnect while standard output goes to a string
    ''' writer, then returns what it printed; the Finally restores the console even when the example
    ''' throws.
    ''' </summary>
    Private Shared Function Printed(ByVal oExample As Action) As String
        Dim oOut As New IO.StringWriter()
        Dim oOldOut As IO.TextWriter = Console.Out
        Console.SetOut(oOut)
        Try
            OOoTools.ConnectOpenOffice()
            oExample()
            OOoTools.DisconnectOpenOffice(False)
        Finally
            Console.SetOut(oOldOut)
        End Try
        Return oOut.ToString()
    End Function

    <Fact>
    Public Sub OpensWithBackgroundAndFecharClosesIt()
        Dim oForm As New Form1()
        oForm.Show()
        Assert.NotNull(oForm.BackgroundImage)
        oForm.Button2.PerformClick()
        Assert.True(oForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelloWorldExampleWritesIntoANewTextDocument()
        Assert.Equal("Hello World", Printed(AddressOf OOo_Examples.HelloWorldExample).Trim())
    End Sub

    <Fact>
    Public Sub CalcSortingExampleSortsTheTableByItsNumbers()
        ' Rows come out ascending by quantity, each printed as its name and number joined by a
        ' tab.
        Assert.Equal({"Uva" & vbTab & "7", "Laranja" & vbTab & "12", "Pera" & vbTab & "25", "Banana" & vbTab & "40"},
                     Printed(AddressOf OOo_Examples.CalcSortingExample).Trim().Split({Environment.NewLine}, StringSplitOptions.None))
    End Sub

    <Fact>
    Public Sub DisconnectReleasesTheOffice()
        ' Printed ends with DisconnectOpenOffice, which clears the desktop, so a further example
        ' run with no new connect must throw.
        Printed(AddressOf OOo_Examples.HelloWorldExample)
        Assert.ThrowsAny(Of Exception)(Sub() OOo_Examples.HelloWorldExample())
    End Sub

End Class
