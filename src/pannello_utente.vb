''' <summary>
''' Fetches the current user's panel data from a remote service. Each shared function opens its own
''' ServiceClient, sends the user id and password stored in My.Settings, and closes the client
''' before returning. Single-section calls return only the first table, while invoices and orders
''' return the whole DataSet. Nothing is kept between calls beyond those settings.
''' </summary>
Public Class pannello_utente
    Public Shared Function get_pannelloutente_datianagrafici() As DataTable
        Dim sc As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = sc.Getpannelloutente_Datianagrafici(My.Settings.user_id.ToString(), My.Settings.password.ToString())
        sc.Close()
        ' Only the first table is kept; a reply with no tables makes Tables(0) throw instead of
        ' returning an empty result.
        Return ds.Tables(0)
    End Function
    Public Shared Function get_pannelloutente_coupon() As DataTable
        Dim sc As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = sc.Getpannelloutente_coupon(My.Settings.user_id.ToString(), My.Settings.password.ToString())
        sc.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_pannelloutente_servizi() As DataTable
        Dim sc As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = sc.Getpannelloutente_servizi(My.Settings.user_id.ToString(), My.Settings.password.ToString())
        sc.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_pannelloutente_strumenti() As DataTable
        Dim sc As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = sc.Getpannelloutente_strumenti(My.Settings.user_id.ToString(), My.Settings.password.ToString())
        sc.Close()
        Return ds.Tables(0)
    End Function

    Public Shared Function get_pannelloutente_fatture() As DataSet
        Dim sc As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = sc.Getpannelloutente_fatture(My.Settings.user_id.ToString(), My.Settings.password.ToString())
        sc.Close()
        ' The full DataSet is passed back unchanged, so any extra tables reach the caller.
        Return ds
    End Function

    Public Shared Function get_pannelloutente_ordini() As DataSet
        Dim sc As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = sc.Getpannelloutente_ordini(My.Settings.user_id.ToString(), My.Settings.password.ToString())
        sc.Close()
        Return ds
    End Function

    Public Shared Function get_pannelloutente_cambiopw(new_password As String) As Boolean
        Dim sc As New ServiceReference1.ServiceClient
        Dim esito As Boolean = False
        ' The stored password is sent as the current one and is not replaced here, so later calls
        ' keep sending the old value unless My.Settings.password is updated elsewhere.
        esito = sc.Getpannelloutente_cambiopw(My.Settings.user_id.ToString(), My.Settings.password.ToString(), new_password)
        sc.Close()
        Return esito
    End Function
End Class
