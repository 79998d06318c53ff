''' <summary>
''' Each OpenOffice button connects, runs one example routine, then disconnects with False, showing
''' a message box after connecting and after disconnecting; Button2 closes the form.
''' </summary>
Public Class Form1
     
#Region " Button1 "
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OOoTools.ConnectOpenOffice()
        MsgBox("Conectado ao OpenOffice")
        OOo_Examples.HelloWorldExample()
        ' Reached only when the example returns normally; an exception from it skips this call and
        ' the message after it.
        OOoTools.DisconnectOpenOffice(False)
        MsgBox("Desconectado do OpenOffice")
    End Sub
#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub btnCalcOpenOffice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcOpenOffice.Click
        OOoTools.ConnectOpenOffice()
        MsgBox("Conectado ao OpenOffice")
        ' Runs between connect and disconnect, in the same order Button1 uses.
        OOo_Examples.CalcSortingExample()
        OOoTools.DisconnectOpenOffice(False)
        MsgBox("Desconectado do OpenOffice")
    End Sub

End Class
