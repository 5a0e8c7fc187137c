Imports zenrovex
Namespace Global.WorkshopClient
''' <summary>
''' Process-wide shared state: every member is Shared, so all forms and modules read and write one
''' single copy with no locking. Values persist until they are overwritten or the process ends.
''' </summary>
Public Class variabili

    Public Shared strumento_selezionato As Boolean = False
    Public Shared attiva_debug As Boolean = False
    ''' <summary>
    ''' Initialized from the Integer literal 0, which is converted, so the field starts as the
    ''' string "0", not as an empty string.
    ''' </summary>
    Public Shared debug_id_funzione As String = 0
    Public Shared funzioniattive As New ArrayList
    ''' <summary>
    ''' Each New DataTable here starts with no columns, so code that fills one must define its
    ''' columns before adding rows.
    ''' </summary>
    Public Shared dt_comandibackground As New DataTable
    Public Shared ds_configurazione As New DataSet
    Public Shared ds_comandi As New DataSet
    Public Shared dt_ripetitivi As New DataTable
    Public Shared dt_risultati As New DataTable
    Public Shared dt_rispostaform As New DataTable
    Public Shared dt_strumenti As New DataTable
    Public Shared dt_funzione_incorso As New DataTable
    Public Shared dt_funzioni_attive As New DataTable
    Public Shared dt_allegati As New DataTable
    Public Shared dt_fileticket As New DataTable
    Public Shared timeout_background As Integer = 0
    ''' <summary>
    ''' Has no As clause, so the field is typed Object and holds a boxed False. Reads depend on
    ''' conversion from Object to Boolean.
    ''' </summary>
    Public Shared disattiva_checkacquisto = False

    Public Shared Current_log As String = ""

    ''' <summary>
    ''' These fields have no initializer, so each starts at its type's default value.
    ''' </summary>
    Public Shared panel_back As tipo_panel
    Public Shared panel_forward As tipo_panel
    Public Shared pagina_current As tipo_pagina
    Public Shared panel_current As tipo_panel

    Public Shared id_strumento As String = ""
    Public Shared id_pagina As String = ""

    Public Shared dt_Categoria As New DataTable
    Public Shared current_id_categoria As Integer = 0


    Public Shared dt_ticket_sistema As New DataTable
    ''' <summary>
    ''' Created unbound: its Table must be assigned before sorting or filtering returns any rows.
    ''' </summary>
    Public Shared dv_ticket_sistema_nodi As New DataView
    Public Shared dt_files As New DataTable

    Public Shared tipo_servizio As tipo_servizio
    ''' <summary>
    ''' These Strings have no initializer and stay Nothing until assigned, unlike the fields above
    ''' that start as "".
    ''' </summary>
    Public Shared id_scheda As String
    Public Shared nome_scheda As String
    Public Shared id_sistema_ticket As String
    Public Shared id_impianto_ticket As String
    Public Shared id_categoria_ticket As String
    Public Shared nome_categoria_ticket As String
    Public Shared panel_precedente As tipo_panel
    Public Shared panel_successivo As tipo_panel
    Public Shared pagina_strumento_precedente As tipo_pagina
    Public Shared pagina_strumento_antecedente As tipo_pagina

    Public Shared id_identificativo_impianto As Integer = 0
    Public Shared id_selezionaauto_marca As Integer = 0
    Public Shared id_selezionaauto_modello As Integer = 0
    Public Shared id_selezionaauto_motorizzazione As Integer = 0
    Public Shared id_selezionaauto_codicemotore As Integer = 0
    Public Shared id_Selezionaauto_impianto As Integer = 0
    Public Shared id_Selezionaauto_sistema As Integer = 0

    Public Shared nome_selezionaauto_marca As String = ""
    Public Shared nome_selezionaauto_modello As String = ""
    Public Shared nome_selezionaauto_motorizzazione As String = ""
    Public Shared nome_selezionaauto_codicemotore As String = ""
    Public Shared nome_Selezionaauto_impianto As String = ""
    Public Shared nome_Selezionaauto_sistema As String = ""

    Public Shared stato_selezionaauto As Integer = 0

    ''' <summary>
    ''' Not created with New, so it is Nothing until assigned, unlike the other DataTables here.
    ''' </summary>
    Public Shared dt_elencoschede As DataTable
    Public Shared poweron As Boolean = False
    Public Shared dt_carrello As New DataTable


End Class
End Namespace
