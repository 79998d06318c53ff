Module OOoTools

    ' The office's service manager and desktop, kept for the examples between connect and
    ' disconnect.
    Friend oServiceManager As Object
    Friend oDesktop As Object

    Public Sub ConnectOpenOffice()
        oServiceManager = CreateObject("com.sun.star.ServiceManager")
        oDesktop = oServiceManager.createInstance("com.sun.star.frame.Desktop")
    End Sub

    Public Sub DisconnectOpenOffice(ByVal bCloseOffice As Boolean)
        If bCloseOffice Then
            oDesktop.terminate()
        End If
        oDesktop = Nothing
        oServiceManager = Nothing
    End Sub

End Module
