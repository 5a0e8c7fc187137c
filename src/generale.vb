Imports System.IO
Imports System.Threading
Imports System.IO.Ports
Imports System.Text.RegularExpressions

''' <summary>
''' Every member is Shared; the nested enums at the end are the page, panel and service selectors
''' the methods above switch on or store.
''' </summary>
Public Class generale
    ''' <summary>
    ''' Asks the service's isconnected operation rather than testing the network, so False covers
    ''' both an unreachable host and a service that fails. Any exception from creating, calling or
    ''' closing the client is swallowed and reported as False.
    ''' </summary>
    Public Shared Function Checkinternetconnection() As Boolean
        Try
            Dim ws As New ServiceReference1.ServiceClient
            Dim connesso As Boolean = ws.isconnected
            ws.Close()
            Return connesso
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stops both MainForm timers before clearing dt_ripetitivi and closing the shared port, so
    ''' neither the background timer nor the reading timer fires against the emptied table or the
    ''' closed port until something restarts it.
    ''' </summary>
    Public Shared Sub disabilita_timers_Strumento()
        MainForm.timer_background.Stop()
        MainForm.timer_letturaparametri.Stop()
        dt_ripetitivi.Rows.Clear()
        MainForm.SerialPort1.Close()
    End Sub
    ''' <summary>
    ''' Compares valore with each codice after trimming and upper-casing both sides. A match stores
    ''' the row's id in id_identificativo_impianto, shows the description in lb and shortens gv by
    ''' 50 pixels. Every further match does all of this again, so two matching rows shorten the grid
    ''' by 100 and the last description wins. With no match the result is an empty string and the
    ''' controls stay as they were.
    ''' </summary>
    Public Shared Function trova_identificativo(valore As String, ByRef gv As DataGridView, ByRef lb As Label)
        Dim nome As String = ""
        Dim dt_identificativi As DataTable
        dt_identificativi = ds_configurazione.Tables("impianto_identificativi")

        For Each item As DataRow In dt_identificativi.Rows
            If item("codice").ToString.ToUpper.Trim = valore.ToString.ToUpper.Trim Then
                nome = item("descrizione").ToString
                id_identificativo_impianto = item("id")
                gv.Height = gv.Height - 50
                lb.Visible = True
                lb.Text = nome
            End If
        Next
        Return nome
    End Function
    ''' <summary>
    ''' Builds a command table for each row of funzioni_background, but dt_comandibackground and
    ''' timeout_background are overwritten on every pass. After the loop they therefore hold only
    ''' the last row's commands and that table's largest timeout. Without a funzioni_background
    ''' table nothing is changed.
    ''' </summary>
    Public Shared Sub genera_funzione_background()
        Dim dt As New DataTable
        If Not IsNothing(ds_configurazione.Tables("funzioni_background")) Then
            dt = ds_configurazione.Tables("funzioni_background")

            For Each row As Object In dt.DefaultView.ToTable.Rows

                dt_comandibackground = generale.get_costruiscicomandi(row("funzione"), ds_configurazione)
                timeout_background = generale.get_maxtimeout(dt_comandibackground)

            Next
        End If
    End Sub
    ''' <summary>
    ''' Scans every row even after a hit and returns True if any funzione equals id_funzione; an
    ''' empty table gives False. The cell is an Object compared through VB's late-bound =, so a
    ''' numeric cell 12 matches the string '12'.
    ''' </summary>
    Public Shared Function check_funzioniripetitiva(id_funzione As String, dt_ripetitivi As DataTable) As Boolean
        Dim esito As Boolean = False
        For Each row_ripetitiva As DataRow In dt_ripetitivi.Rows
            If row_ripetitiva("funzione") = id_funzione Then
                esito = True
            End If
        Next
        Return esito
    End Function
    ''' <summary>
    ''' Select with 'timeout=Max(Timeout)' returns each row holding the largest timeout, and
    ''' LastOrDefault keeps the last of them, whose value is returned as text. On an empty table
    ''' LastOrDefault yields Nothing, and reading its timeout then throws a NullReferenceException.
    ''' </summary>
    Public Shared Function get_maxtimeout(dt As DataTable) As String
        Dim row_lastcmd As DataRow
        Dim timeout As String
        row_lastcmd = dt.Select("timeout=Max(Timeout)").LastOrDefault
        timeout = row_lastcmd("timeout")
        Return timeout
    End Function
    ''' <summary>
    ''' The reply's first table is the result, so a reply without tables makes Tables(0) throw. In
    ''' the call, the record type and id follow the credentials.
    ''' </summary>
    Public Shared Function get_allegati(tipo_scheda As String, id_scheda As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetAllegati(My.Settings.user_id.ToString, My.Settings.password.ToString, tipo_scheda, id_scheda)
        ws.Close()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Same call shape as get_allegati, aimed at the image gallery of the record.
    ''' </summary>
    Public Shared Function get_galleria(tipo_scheda As String, id_scheda As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetGalleria(My.Settings.user_id.ToString, My.Settings.password.ToString, tipo_scheda, id_scheda)
        ws.Close()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Returns the service's whole DataSet instead of its first table, so the caller chooses which
    ''' table to read. Here the record id goes before the credentials.
    ''' </summary>
    Public Shared Function get_schedabancadati(id_bancadati As String) As DataSet
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.Getschedabancadati(id_bancadati, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds
    End Function
    ''' <summary>
    ''' Anomaly records and their solutions come from two separate service operations. Each returns
    ''' the full DataSet, with the id passed ahead of the credentials.
    ''' </summary>
    Public Shared Function get_schedaanomalia(id_anomalia As String) As DataSet
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.Getschedaanomalia(id_anomalia, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds
    End Function
    Public Shared Function get_soluzioneanomalia(id_anomalia As String) As DataSet
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.Getsoluzioneanomalia(id_anomalia, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds
    End Function
    ''' <summary>
    ''' Sends the stored credentials and then the promotion code. The empty DataSet created here is
    ''' replaced by the reply, whose first table is returned.
    ''' </summary>
    Public Shared Function check_codicepromozione(codice_promozione As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As New DataSet
        ds = ws.Check_codicepromozione(My.Settings.user_id.ToString, My.Settings.password.ToString, codice_promozione)

        ws.Close()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' funzioniattive holds base function ids, the names of the on/off buttons, as added by
    ''' aggiungifunzioneattiva. get_comandiripetitivi passes an Integer base id here, which VB
    ''' converts to its string form before the lookup.
    ''' </summary>
    Public Shared Function check_funzioneattiva(ByVal id As String) As Boolean
        Dim esiste As Boolean = False
        If funzioniattive.IndexOf(id) > -1 Then
            esiste = True
        End If
        Return esiste
    End Function
    ''' <summary>
    ''' Same as get_comandiripetitivi except for the key columns set below.
    ''' </summary>
    Public Shared Function get_comandiripetitivi_simulazione(ds_comandi As DataSet) As DataTable
        Dim dt_risposta As New DataTable
        Dim coppia_primaryKey(1) As DataColumn
        Dim dt_comandi As New DataView
        dt_risposta.Columns.Add("id").AutoIncrement = True
        dt_risposta.Columns.Add("funzione")
        dt_risposta.Columns.Add("timeout")
        dt_risposta.Columns.Add("timeout_char")
        dt_risposta.Columns.Add("comando")
        dt_risposta.Columns.Add("comando_id")
        dt_risposta.Columns.Add("regolazione").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("regolazione").DefaultValue = 0
        dt_risposta.Columns.Add("regolazione_char").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("regolazione_char").DefaultValue = 0
        dt_risposta.Columns.Add("byte_regolazione")
        dt_risposta.Columns.Add("regolazione_step").DefaultValue = 1
        dt_risposta.Columns.Add("simulazione_on").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("simulazione_on").DefaultValue = 0
        dt_risposta.Columns.Add("simulazione_comando")
        dt_risposta.Columns.Add("combina_risposta").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("combina_risposta").DefaultValue = False

        coppia_primaryKey(0) = dt_risposta.Columns("id")
        coppia_primaryKey(1) = dt_risposta.Columns("fnzione")
        dt_risposta.PrimaryKey = coppia_primaryKey
        Dim newrow_risposta As DataRow
        For Each item_ds As DataTable In ds_comandi.Tables
            ' RowFilter and Sort are written into each source table's shared DefaultView and stay
            ' there after this call. Any other reader of that view, including a control bound to
            ' it, sees only the repeated rows in priority order until the view is reset.
            item_ds.DefaultView.RowFilter = "is_ripeti=1"
            item_ds.DefaultView.Sort = "priorita asc"
            dt_comandi = item_ds.DefaultView
            For Each row As DataRow In item_ds.DefaultView.ToTable.Rows
                newrow_risposta = dt_risposta.NewRow()
                newrow_risposta("funzione") = row("funzione")
                newrow_risposta("timeout") = row("timeout")
                newrow_risposta("timeout_char") = row("timeout_char")

                If row("simulazione_on") = True And check_funzioneattiva(get_funzioneTofunzionebase(row("funzione"), ds_configurazione.Tables("rel_funzione_funzionebase"))) Then
                    newrow_risposta("comando") = row("simulazione_comando")
                Else
                    newrow_risposta("comando") = row("comando")
                End If
                newrow_risposta("comando_id") = row("id")
                newrow_risposta("regolazione") = row("regolazione")
                newrow_risposta("regolazione_char") = row("regolazione_char")
                newrow_risposta("byte_regolazione") = row("byte_regolazione")
                newrow_risposta("simulazione_on") = row("simulazione_on")
                newrow_risposta("simulazione_comando") = row("simulazione_comando")
                newrow_risposta("regolazione_step") = row("regolazione_step")
                newrow_risposta("combina_risposta") = row("combina_risposta")
                dt_risposta.Rows.Add(newrow_risposta)
            Next
        Next
        dt_risposta.AcceptChanges()

        Return dt_risposta
    End Function


    ''' <summary>
    ''' Flattens every command table in ds_comandi into one table of repeated commands. Rows with
    ''' is_ripeti=1 are copied table by table in ascending priorita, and the source row id is kept
    ''' as comando_id. simulazione_addvalorebyte and simulazione_removevalorebyte use the
    ''' (comando_id, funzione) key with Rows.Find. The same key lets Merge into a dt_ripetitivi that
    ''' carries it update existing rows instead of adding copies. Each source table must have
    ''' is_ripeti and priorita columns, or setting the filter or sort throws.
    ''' </summary>
    Public Shared Function get_comandiripetitivi(ds_comandi As DataSet) As DataTable
        Dim dt_risposta As New DataTable
        Dim coppia_primaryKey(2) As DataColumn
        Dim dt_comandi As New DataView
        dt_risposta.Columns.Add("id").AutoIncrement = True
        dt_risposta.Columns.Add("funzione")
        dt_risposta.Columns.Add("timeout")
        dt_risposta.Columns.Add("timeout_char")
        dt_risposta.Columns.Add("comando")
        dt_risposta.Columns.Add("comando_id")
        dt_risposta.Columns.Add("regolazione").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("regolazione").DefaultValue = 0
        dt_risposta.Columns.Add("regolazione_char").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("regolazione_char").DefaultValue = 0
        dt_risposta.Columns.Add("byte_regolazione")
        dt_risposta.Columns.Add("regolazione_step").DefaultValue = 1
        dt_risposta.Columns.Add("simulazione_on").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("simulazione_on").DefaultValue = 0
        dt_risposta.Columns.Add("simulazione_comando")
        dt_risposta.Columns.Add("combina_risposta").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("combina_risposta").DefaultValue = False

        coppia_primaryKey(0) = dt_risposta.Columns("comando_id")
        coppia_primaryKey(1) = dt_risposta.Columns("funzione")
        dt_risposta.PrimaryKey = coppia_primaryKey
        Dim newrow_risposta As DataRow
        For Each item_ds As DataTable In ds_comandi.Tables
            item_ds.DefaultView.RowFilter = "is_ripeti=1"
            item_ds.DefaultView.Sort = "priorita asc"
            dt_comandi = item_ds.DefaultView
            ' ToTable takes a snapshot of the filtered, sorted view. Rows are therefore copied in
            ' priority order, and later changes to the view cannot disturb the loop.
            For Each row As DataRow In item_ds.DefaultView.ToTable.Rows
                newrow_risposta = dt_risposta.NewRow()
                newrow_risposta("funzione") = row("funzione")
                newrow_risposta("timeout") = row("timeout")
                newrow_risposta("timeout_char") = row("timeout_char")

                ' The simulated command replaces the real one only when the row's simulazione_on
                ' flag is set and the base function of its funzione is in funzioniattive. The
                ' condition uses And, not AndAlso, so the base-function lookup and
                ' check_funzioneattiva run for every row. The choice is made at build time, so
                ' toggling a function changes dt_ripetitivi only when this table is rebuilt and
                ' merged again.
                If row("simulazione_on") = True And check_funzioneattiva(get_funzioneTofunzionebase(row("funzione"), ds_configurazione.Tables("rel_funzione_funzionebase"))) Then
                    newrow_risposta("comando") = row("simulazione_comando")
                Else
                    newrow_risposta("comando") = row("comando")
                End If
                ' comando_id is the id of the source command row, not this table's auto-increment
                ' id. Rebuilding for the same function therefore produces the same key values, and
                ' Merge finds the matching rows.
                newrow_risposta("comando_id") = row("id")
                newrow_risposta("regolazione") = row("regolazione")
                newrow_risposta("regolazione_char") = row("regolazione_char")
                newrow_risposta("byte_regolazione") = row("byte_regolazione")
                newrow_risposta("simulazione_on") = row("simulazione_on")
                newrow_risposta("simulazione_comando") = row("simulazione_comando")
                newrow_risposta("regolazione_step") = row("regolazione_step")
                newrow_risposta("combina_risposta") = row("combina_risposta")
                dt_risposta.Rows.Add(newrow_risposta)
            Next
        Next
        ' All rows are accepted before return, so they reach Merge in the Unchanged state.
        dt_risposta.AcceptChanges()

        Return dt_risposta
    End Function
    ''' <summary>
    ''' Vales counterpart of get_comandiripetitivi. It keeps rows with is_ripeti=1 but sets no Sort,
    ''' so any sort already on a source table's DefaultView still decides the order. It copies
    ''' posizione and coppia and always uses the real comando, with no simulation substitution. It
    ''' keys on the auto-increment id alone, so rows cannot be found by (comando_id, funzione). Rows
    ''' are returned still in the Added state, because AcceptChanges is not called.
    ''' </summary>
    Public Shared Function get_comandiripetitivivales(ds_comandi As DataSet) As DataTable
        Dim dt_risposta As New DataTable
        Dim coppia_primaryKey(1) As DataColumn
        Dim dt_comandi As New DataView
        dt_risposta.Columns.Add("id").AutoIncrement = True
        coppia_primaryKey(0) = dt_risposta.Columns("id")
        dt_risposta.PrimaryKey = coppia_primaryKey
        dt_risposta.Columns.Add("funzione")
        dt_risposta.Columns.Add("timeout")
        dt_risposta.Columns.Add("timeout_char")
        dt_risposta.Columns.Add("comando")
        dt_risposta.Columns.Add("comando_id")
        dt_risposta.Columns.Add("posizione")
        dt_risposta.Columns.Add("coppia")

        dt_risposta.Columns.Add("combina_risposta").DataType = System.Type.GetType("System.Boolean")
        dt_risposta.Columns("combina_risposta").DefaultValue = False

        Dim newrow_risposta As DataRow

        For Each item_ds As DataTable In ds_comandi.Tables
            item_ds.DefaultView.RowFilter = "is_ripeti=1"
            dt_comandi = item_ds.DefaultView
            For Each row As DataRow In item_ds.DefaultView.ToTable.Rows
                newrow_risposta = dt_risposta.NewRow()
                newrow_risposta("funzione") = row("funzione")
                newrow_risposta("timeout") = row("timeout")
                newrow_risposta("timeout_char") = row("timeout_char")
                newrow_risposta("comando") = row("comando")
                newrow_risposta("comando_id") = row("id")
                newrow_risposta("posizione") = row("posizione")
                newrow_risposta("coppia") = row("coppia")

                newrow_risposta("combina_risposta") = row("combina_risposta")
                dt_risposta.Rows.Add(newrow_risposta)
            Next
        Next

        Return dt_risposta
    End Function
    ''' <summary>
    ''' Starts t with timeout as its interval in milliseconds, after turning 0 into 10 because a
    ''' Windows Forms Timer rejects an interval below 1; a negative value still throws. timeout is a
    ''' string: '0' equals 0 through VB conversion, and a non-numeric text throws
    ''' InvalidCastException. When t_disattivare is given, it is stopped after t starts, so the two
    ''' timers hand over to each other.
    ''' </summary>
    Public Shared Sub attiva_background(ByVal timeout As String, ByRef t As System.Windows.Forms.Timer, Optional ByRef t_disattivare As System.Windows.Forms.Timer = Nothing)


        If timeout = 0 Then
            timeout = 10
        End If
        t.Interval = timeout
        t.Start()
        If Not IsNothing(t_disattivare) Then
            t_disattivare.Stop()
        End If

    End Sub
    ''' <summary>
    ''' Stops t, blocks the calling thread for 50 ms, and restarts t_disattivare if one is passed.
    ''' Every caller in this class passes Nothing, so here it only stops the background timer before
    ''' a send. Each caller is then responsible for starting a timer again.
    ''' </summary>
    Public Shared Sub disattiva_background(ByRef t As System.Windows.Forms.Timer, Optional ByRef t_disattivare As System.Windows.Forms.Timer = Nothing)

        t.Stop()
        Thread.Sleep(50)
        If Not IsNothing(t_disattivare) Then
            t_disattivare.Start()
        End If

    End Sub
    ''' <summary>
    ''' Writes valore into the second cell of each grid row whose bound DataRowView has an id equal
    ''' to id_funzione; several matching rows all receive it. Every row must be bound to a
    ''' DataRowView that has an id column.
    ''' </summary>
    Public Shared Function datagridview_settextbox(datagrid As DataGridView, nome_colonna As String, valore As String, id_funzione As String)
        Dim nome_funzione As String = Nothing
        Dim current_row As DataRowView
        For Each row As DataGridViewRow In datagrid.Rows
            current_row = row.DataBoundItem
            If current_row.Row("id") = id_funzione Then
                row.Cells(1).Value = valore
            End If
        Next
        Return nome_funzione
    End Function
    ''' <summary>
    ''' For error and ECU-identification pages, filters the matching table by id and returns the
    ''' last non-blank descrizione_estesa among the matching rows, or an empty string. id_funzione
    ''' goes into the filter unquoted, so it must be numeric.
    ''' </summary>
    Public Shared Function get_descrizioneestesa(id_funzione As String, tipo As tipo_pagina)
        Dim dt_comandi As New DataView
        Dim descrizione As String = ""
        Select Case tipo
            Case tipo_pagina.PAGINA_ERRORI
                ds_configurazione.Tables("impianto_errori").DefaultView.RowFilter = "id=" & id_funzione
                dt_comandi = ds_configurazione.Tables("impianto_errori").DefaultView
            Case tipo_pagina.PAGINA_INFOECU
                ds_configurazione.Tables("impianto_identificativi").DefaultView.RowFilter = "id=" & id_funzione
                dt_comandi = ds_configurazione.Tables("impianto_identificativi").DefaultView
        End Select

        For Each row As DataRow In dt_comandi.ToTable.Rows
            If row("descrizione_estesa").ToString.Trim <> "" Then descrizione = row("descrizione_estesa").ToString
        Next
        Return descrizione
    End Function
    ''' <summary>
    ''' Builds the ordered command list for one function from four configuration tables. Relations
    ''' in rel_funzione_correlate whose funzione_padre is this function are read in ordine order.
    ''' quando 0 relations add their commands from funzioni_correlate_comandi before the function's
    ''' own commands from funzioni_comandi, and quando 1 relations add theirs after. Every group is
    ''' stamped with a running indice_funzione, and the result is sorted by indice_funzione and
    ''' priorita. A relation with a positive timeout also adds a one-space command row carrying that
    ''' timeout.
    ''' </summary>
    Public Shared Function get_costruiscicomandi(id_funzione As String, ds As DataSet) As DataTable
        Dim dt_comandi As DataTable
        Dim dv_funzioniapprofondite As DataView
        Dim indice_funzione As Integer = 0
        '*************************************************************
        ' prima di tutto copio la struttura in un nuovo datatable
        '*************************************************************
        dt_comandi = ds.Tables("funzioni_comandi").Clone
        dt_comandi.Columns.Add("indice_funzione").DefaultValue = 0
        '*************************************************************
        ' il datatable viene ripulto mantenendo però la struttura
        '*************************************************************
        dt_comandi.Rows.Clear()
        dt_comandi.TableName = id_funzione
        '*************************************************************

        If Not poweron Then
            ds.Tables("rel_funzione_correlate").DefaultView.RowFilter = "funzione_padre=" & id_funzione

        Else
            'IN BASE ANCHE ALLA COLONNA POWER ON
            ds.Tables("rel_funzione_correlate").DefaultView.RowFilter = "funzione_padre=" & id_funzione & " and funzione <> 1509 "
        End If

        'quesrto è il controllo che fa su ogni singolo comando
        ds.Tables("rel_funzione_correlate").DefaultView.Sort = " ordine asc"
        ' Both loops below read this same view, so the ordine sort and, when poweron is set, the
        ' exclusion of relation 1509 apply to each of them. Neither loop may change this filter,
        ' since the second one re-reads it.
        dv_funzioniapprofondite = ds.Tables("rel_funzione_correlate").DefaultView
        '--------------------------------------------------------------------------------------------
        '-QUESTO LOOP CONTROLLA TUTTE LE FUNZIONI CORRELATE ALLA FUNZIONE PRINCIPALE--------------'
        'questo loop serve per inserire indiffintamente i comandi :)
        '--------------------------------------------------------------------------------------------
        For Each row_correlate As DataRow In dv_funzioniapprofondite.ToTable.Rows
            'controllo se la funzioene è quando 0 o quando 1 avere un comando di timeout
            If row_correlate("quando") = 0 Then
                ' Related functions take their commands from funzioni_correlate_comandi, not from
                ' funzioni_comandi, and Merge appends the filtered copy to dt_comandi.
                ds.Tables("funzioni_correlate_comandi").DefaultView.RowFilter = "funzione=" & row_correlate("funzione")
                dt_comandi.Merge(ds.Tables("funzioni_correlate_comandi").DefaultView.ToTable)
                ' invia_comandi skips any command that is blank after Trim, and pulisci_dtcomandi
                ' deletes such rows, so both pass over this one-space row.
                If row_correlate("timeout") > 0 Then
                    Dim rows_timeout As DataRow()
                    ' In a Select expression, max(priorita) is an aggregate over every row of
                    ' dt_comandi, and the funzione test then narrows the match. When no row passes
                    ' both tests, the new row gets priorita 0.
                    rows_timeout = dt_comandi.Select("priorita=max(priorita) and funzione=" & row_correlate("funzione"))
                    Dim row_timeout As DataRow
                    row_timeout = dt_comandi.NewRow
                    row_timeout("comando") = " "
                    row_timeout("timeout") = row_correlate("timeout")
                    row_timeout("azioni") = 0
                    row_timeout("messaggio") = False
                    row_timeout("combina_risposta") = False
                    If rows_timeout.Length > 0 Then
                        row_timeout("priorita") = rows_timeout(0)("priorita") + 1
                    Else
                        row_timeout("priorita") = 0

                    End If

                    dt_comandi.Rows.Add(row_timeout)
                End If
            End If
            '----------------------------------------------------------------------------
            'qusesto blocco serve per cambiare l'indice di funzione serve per poter discriminare internamente
            '----------------------------------------------------------------------------
            'inserdico anche nelle funzioni% rincorrenti l'incide di diramazione all'interno della stessa funzione% 
            Dim newrows As DataRow() = dt_comandi.Select("funzione=" & row_correlate("funzione"))
            ' The counter advances for every relation row, quando 1 included, even though quando 1
            ' rows are merged only in the second loop. Example: relations A (quando 0, ordine 1)
            ' and B (quando 1, ordine 2) give A index 0, the main function 2 and B 3. The final
            ' sort only compares these values, so the gaps do not matter.
            For Each newrow As DataRow In newrows
                newrow("indice_funzione") = indice_funzione
            Next
            dt_comandi.AcceptChanges()
            indice_funzione = indice_funzione + 1

        Next
        '--------------------------------------------------------------------------------------------
        '-FINE DEL LOOO-----------------------------------------------------------------------------'
        '--------------------------------------------------------------------------------------------


        'adesso inserisco i comandi della funziome principale
        ds.Tables("funzioni_comandi").DefaultView.RowFilter = "funzione=" & id_funzione
        ' The function's own commands are appended after all quando 0 groups and stamped with the
        ' next index.
        dt_comandi.Merge(ds.Tables("funzioni_comandi").DefaultView.ToTable)

        'inserdico anche nelle funzioni% rincorrenti l'incide di diramazione all'interno della stessa funzione% 
        Dim newrowsprincipale As DataRow() = dt_comandi.Select("funzione=" & id_funzione)

        For Each newrow As DataRow In newrowsprincipale
            newrow("indice_funzione") = indice_funzione
        Next

        indice_funzione = indice_funzione + 1

        '--------------------------------------------------------------------------------------------
        '-QUESTO BLOCCO DEVE AGGIUNGERE LE FUNZIONI DI TERZO LIVELLO A LE I CUI COMANDI--------------------------------'
        '--------------------------------------------------------------------------------------------
        For Each row_correlate As DataRow In dv_funzioniapprofondite.ToTable.Rows

            ' quando 1 relations get their commands, optional timeout row and index here, after
            ' the main function and in ordine order.
            If row_correlate("quando") = 1 Then

                ds.Tables("funzioni_correlate_comandi").DefaultView.RowFilter = "funzione=" & row_correlate("funzione")
                dt_comandi.Merge(ds.Tables("funzioni_correlate_comandi").DefaultView.ToTable)
                If row_correlate("timeout") > 0 Then
                    Dim new_row_timeout As DataRow
                    Dim rows_timeoutsecondario As DataRow()
                    new_row_timeout = dt_comandi.NewRow
                    rows_timeoutsecondario = dt_comandi.Select("priorita=max(priorita) and funzione=" & row_correlate("funzione"))
                    new_row_timeout("comando") = " "
                    new_row_timeout("timeout") = row_correlate("timeout")
                    new_row_timeout("azioni") = 0
                    new_row_timeout("messaggio") = False
                    new_row_timeout("combina_risposta") = False
                    If rows_timeoutsecondario.Length > 0 Then
                        new_row_timeout("priorita") = rows_timeoutsecondario(0)("priorita") + 1
                    Else
                        new_row_timeout("priorita") = 0

                    End If
                    dt_comandi.Rows.Add(new_row_timeout)
                End If
                'inserdico anche nelle funzioni% rincorrenti l'incide di diramazione all'interno della stessa funzione% 
                Dim newrowsprincipale_secondaria As DataRow() = dt_comandi.Select("funzione=" & row_correlate("funzione"))

                For Each newrow As DataRow In newrowsprincipale_secondaria
                    newrow("indice_funzione") = indice_funzione
                Next
                dt_comandi.AcceptChanges()
                indice_funzione = indice_funzione + 1

            End If
        Next
        dt_comandi.AcceptChanges()

        dt_comandi.DefaultView.RowFilter = ""
        dt_comandi.DefaultView.ToTable()
        ' The caller receives a sorted copy made by ToTable, with rows in indice_funzione then
        ' priorita order. None of dt_comandi's view settings travel with the result.
        dt_comandi.DefaultView.Sort = "indice_funzione,priorita"

        Return dt_comandi.DefaultView.ToTable
    End Function
    ''' <summary>
    ''' Same assembly as get_costruiscicomandi, with two differences. The poweron exclusion is never
    ''' applied, so every related function is included. The clone also gains posizione and coppia
    ''' columns whose default is the flag passed in, so rows created with NewRow, such as the
    ''' timeout rows, carry the caller's flags.
    ''' </summary>
    Public Shared Function get_costruiscicomandiVales(id_funzione As String, ds As DataSet, coppia As Boolean, posizione As Boolean) As DataTable
        Dim dt_comandi As DataTable
        Dim dv_funzioniapprofondite As DataView
        Dim indice_funzione As Integer = 0
        '*************************************************************
        ' prima di tutto copio la struttura in un nuovo datatable
        '*************************************************************
        dt_comandi = ds.Tables("funzioni_comandi").Clone
        dt_comandi.Columns.Add("posizione").DefaultValue = posizione
        dt_comandi.Columns.Add("coppia").DefaultValue = coppia
        dt_comandi.Columns.Add("indice_funzione").DefaultValue = 0
        '*************************************************************
        ' il datatable viene ripulto mantenendo però la struttura
        '*************************************************************
        dt_comandi.Rows.Clear()
        dt_comandi.TableName = id_funzione
        'sto filtrando il dataview in modo tale ave vedere solo le funzioni corelate a quella in questione
        ds.Tables("rel_funzione_correlate").DefaultView.RowFilter = "funzione_padre=" & id_funzione
        'quesrto è il controllo che fa su ogni singolo comando
        ds.Tables("rel_funzione_correlate").DefaultView.Sort = " ordine asc"
        dv_funzioniapprofondite = ds.Tables("rel_funzione_correlate").DefaultView
        '--------------------------------------------------------------------------------------------
        '-QUESTO LOOP CONTROLLA TUTTE LE FUNZIONI CORRELATE ALLA FUNZIONE PRINCIPALE--------------'
        'questo loop serve per inserire indiffintamente i comandi :)
        '--------------------------------------------------------------------------------------------
        For Each row_correlate As DataRow In dv_funzioniapprofondite.ToTable.Rows
            'controllo se la funzioene è quando 0 o quando 1 avere un comando di timeout
            If row_correlate("quando") = 0 Then
                ds.Tables("funzioni_correlate_comandi").DefaultView.RowFilter = "funzione=" & row_correlate("funzione")
                dt_comandi.Merge(ds.Tables("funzioni_correlate_comandi").DefaultView.ToTable)
                If row_correlate("timeout") > 0 Then
                    Dim rows_timeout As DataRow()
                    rows_timeout = dt_comandi.Select("priorita=max(priorita) and funzione=" & row_correlate("funzione"))
                    Dim row_timeout As DataRow
                    row_timeout = dt_comandi.NewRow
                    row_timeout("comando") = " "
                    row_timeout("timeout") = row_correlate("timeout")
                    row_timeout("azioni") = 0
                    row_timeout("messaggio") = False
                    row_timeout("combina_risposta") = False
                    If rows_timeout.Length > 0 Then
                        row_timeout("priorita") = rows_timeout(0)("priorita") + 1
                    Else
                        row_timeout("priorita") = 0

                    End If

                    dt_comandi.Rows.Add(row_timeout)
                End If
            End If
            '----------------------------------------------------------------------------
            'qusesto blocco serve per cambiare l'indice di funzione serve per poter discriminare internamente
            '----------------------------------------------------------------------------
            'inserdico anche nelle funzioni% rincorrenti l'incide di diramazione all'interno della stessa funzione% 
            Dim newrows As DataRow() = dt_comandi.Select("funzione=" & row_correlate("funzione"))
            For Each newrow As DataRow In newrows
                newrow("indice_funzione") = indice_funzione
            Next
            dt_comandi.AcceptChanges()
            indice_funzione = indice_funzione + 1

        Next
        '--------------------------------------------------------------------------------------------
        '-FINE DEL LOOO-----------------------------------------------------------------------------'
        '--------------------------------------------------------------------------------------------


        'adesso inserisco i comandi della funziome principale
        ds.Tables("funzioni_comandi").DefaultView.RowFilter = "funzione=" & id_funzione
        dt_comandi.Merge(ds.Tables("funzioni_comandi").DefaultView.ToTable)

        'inserdico anche nelle funzioni% rincorrenti l'incide di diramazione all'interno della stessa funzione% 
        Dim newrowsprincipale As DataRow() = dt_comandi.Select("funzione=" & id_funzione)

        For Each newrow As DataRow In newrowsprincipale
            newrow("indice_funzione") = indice_funzione
        Next

        indice_funzione = indice_funzione + 1

        '--------------------------------------------------------------------------------------------
        '-QUESTO BLOCCO DEVE AGGIUNGERE LE FUNZIONI DI TERZO LIVELLO A LE I CUI COMANDI--------------------------------'
        '--------------------------------------------------------------------------------------------
        For Each row_correlate As DataRow In dv_funzioniapprofondite.ToTable.Rows

            If row_correlate("quando") = 1 Then

                ds.Tables("funzioni_correlate_comandi").DefaultView.RowFilter = "funzione=" & row_correlate("funzione")
                dt_comandi.Merge(ds.Tables("funzioni_correlate_comandi").DefaultView.ToTable)
                If row_correlate("timeout") > 0 Then
                    Dim new_row_timeout As DataRow
                    Dim rows_timeoutsecondario As DataRow()
                    new_row_timeout = dt_comandi.NewRow
                    rows_timeoutsecondario = dt_comandi.Select("priorita=max(priorita) and funzione=" & row_correlate("funzione"))
                    new_row_timeout("comando") = " "
                    new_row_timeout("timeout") = row_correlate("timeout")
                    new_row_timeout("azioni") = 0
                    new_row_timeout("messaggio") = False
                    new_row_timeout("combina_risposta") = False
                    If rows_timeoutsecondario.Length > 0 Then
                        new_row_timeout("priorita") = rows_timeoutsecondario(0)("priorita") + 1
                    Else
                        new_row_timeout("priorita") = 0

                    End If
                    dt_comandi.Rows.Add(new_row_timeout)
                End If
                'inserdico anche nelle funzioni% rincorrenti l'incide di diramazione all'interno della stessa funzione% 
                Dim newrowsprincipale_secondaria As DataRow() = dt_comandi.Select("funzione=" & row_correlate("funzione"))

                For Each newrow As DataRow In newrowsprincipale_secondaria
                    newrow("indice_funzione") = indice_funzione
                Next
                dt_comandi.AcceptChanges()
                indice_funzione = indice_funzione + 1

            End If
        Next
        dt_comandi.AcceptChanges()

        dt_comandi.DefaultView.RowFilter = ""
        dt_comandi.DefaultView.ToTable()
        dt_comandi.DefaultView.Sort = "indice_funzione,priorita"

        Return dt_comandi.DefaultView.ToTable
    End Function


    ''' <summary>
    ''' Asks the service whether user_id may read record id_scheda of type tipo, sending the stored
    ''' login credentials after the record arguments. A service error is not caught and reaches the
    ''' caller.
    ''' </summary>
    Public Shared Function verificopermessoscheda(user_id As String, tipo As Integer, id_scheda As String) As Boolean
        Dim ws As New ServiceReference1.ServiceClient
        Dim permesso As Boolean = False
        permesso = ws.Getpermessoletturascheda(user_id, tipo, id_scheda, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return permesso
    End Function
    ''' <summary>
    ''' Sends each entry of cmd through sendObdRequest in list order, waiting for the '&gt;' prompt
    ''' each time. The raw replies, echoes and prompts included, are concatenated with no separator.
    ''' delay_line serves both as sendObdRequest's line wait and as a sleep after each reply. With
    ''' delay_char 0 and delay_line 100, every command therefore costs at least 200 ms plus the time
    ''' until its prompt arrives.
    ''' </summary>
    Public Shared Function invia_comandi_array(ByRef serialport As System.IO.Ports.SerialPort, ByVal delay_char As Integer, ByVal delay_line As Integer, cmd As ArrayList) As String
        Dim risposta As String = ""
        For i = 0 To cmd.Count - 1
            risposta &= sendObdRequest(cmd(i), serialport, True, delay_line, delay_char)
            Thread.Sleep(delay_line)
        Next
        Return risposta
    End Function
    ''' <summary>
    ''' Sends a command table to the port in row order and returns one reply row per non-blank
    ''' command. Each command is written, the thread sleeps for its timeout in ms, and whatever has
    ''' arrived by then is taken as its reply. Combined rows accumulate replies, and each reply is
    ''' passed to crea_messaggio and to the log as it arrives.
    ''' </summary>
    Public Shared Function invia_comandi(ByRef serial As System.IO.Ports.SerialPort, ByVal dt_cmd As DataTable) As DataTable
        Dim ds_risposta As DataTable

        Dim i As Integer = 0
        Dim risposta As String = ""
        ds_risposta = New DataTable
        Dim coppia_primaryKey(1) As DataColumn
        ds_risposta.Columns.Add("id").AutoIncrement = True
        ds_risposta.Columns.Add("comando_id")
        ds_risposta.Columns.Add("comando")
        ds_risposta.Columns.Add("risposta")
        ds_risposta.Columns.Add("combina_risposta").DataType = System.Type.GetType("System.Boolean")
        ds_risposta.Columns("combina_risposta").DefaultValue = False
        coppia_primaryKey(0) = ds_risposta.Columns("id")

        ds_risposta.PrimaryKey = coppia_primaryKey
        ' The port is opened here even when dt_cmd is Nothing, and closed again after the loop.
        If Not serial.IsOpen Then serial.Open()

        If Not IsNothing(dt_cmd) Then
            Dim risposta_combinata As String = ""
            For Each row_comando As DataRow In dt_cmd.Rows
                Try
                    If row_comando("comando").ToString.Trim <> "" Then
                        ' Character mode writes the trimmed command one character at a time,
                        ' sleeping timeout_char ms before each, then writes CR and LF separately.
                        ' Example: '0100' with timeout_char 20 spends 80 ms before the line ending
                        ' is sent.
                        If row_comando("timeout_char") > 0 Then
                            Dim arr_char() As Char = row_comando("comando").ToString.Trim.ToCharArray 'elimino tutti gli spazi vuoi geni
                            For i = 0 To arr_char.Count - 1
                                Thread.Sleep(CInt(row_comando("timeout_char")))
                                serial.Write(arr_char(i).ToString)
                            Next
                            serial.Write(vbCr)
                            serial.Write(vbLf)

                        Else
                            ' WriteLine adds the port's NewLine (LF by default) after the explicit
                            ' CR LF, so line mode sends one more line ending than character mode.
                            serial.WriteLine(row_comando("comando") & vbCrLf)
                        End If


                        ' This sleep is the only wait for the answer, because there is no '>'
                        ' prompt detection here. A reply slower than timeout ms is picked up as
                        ' part of the next command's answer.
                        Thread.Sleep(CInt(row_comando("timeout")))
                        If row_comando("comando").trim = "" Then
                            risposta = ""
                        Else
                            ' Unlike sendObdRequest, this method does not discard the input buffer
                            ' before sending, so bytes left from earlier traffic are read as part
                            ' of this reply. The echoed command is removed from the text.
                            risposta = serial.ReadExisting.Replace(row_comando("comando"), "").Replace(row_comando("comando"), " ")
                        End If

                        ' risposta_combinata is reset only when the method is entered. Every
                        ' combined row therefore carries all earlier combined answers of this
                        ' call, not just the previous one.
                        If row_comando("combina_risposta") = True Then 'sommo la risposta con quella precedente
                            ' Example: three combined rows answering 'A', 'B' and 'C' are stored
                            ' as 'A', 'AB' and 'ABC', and each combined text is what
                            ' crea_messaggio tests.
                            risposta_combinata = risposta_combinata & risposta
                            ds_risposta = inserisci_risposta(ds_risposta, risposta_combinata, row_comando("comando"), row_comando("id"), row_comando("combina_risposta"))
                            ' crea_messaggio can open box_messaggio with ShowDialog, which blocks
                            ' this loop until the box is closed.
                            crea_messaggio(row_comando, risposta_combinata)
                        Else
                            'in base a combina risposta resetto la risposta
                            ds_risposta = inserisci_risposta(ds_risposta, risposta, row_comando("comando"), row_comando("id"), row_comando("combina_risposta"))
                            crea_messaggio(row_comando, risposta)

                        End If

                        ' The log line carries this command's own reply, not the combined text.
                        Scrivi_log(Current_log, get_nomefunzione(row_comando("funzione")) + vbTab & row_comando("comando") & vbTab & risposta.ToString & vbTab, "")

                    End If

                Catch eccezione As Exception
                    ' Any exception on a row, from a port timeout to a column value that does not
                    ' convert, becomes a reply row holding the exception message with
                    ' combina_risposta False. The loop then goes on with the next row.
                    ds_risposta = inserisci_risposta(ds_risposta, eccezione.Message, row_comando("comando"), row_comando("id"), False)
                End Try
            Next

        End If

        ' Closing here means the next send must reopen the port; this method and sendObdRequest
        ' both do so on demand.
        serial.Close()
        Return ds_risposta
    End Function
    ''' <summary>
    ''' Appends one reply row to dt and returns the same table. comando is trimmed, while risposta
    ''' is stored exactly as passed in. dt needs comando, comando_id, risposta and combina_risposta
    ''' columns, as the table built in invia_comandi has.
    ''' </summary>
    Public Shared Function inserisci_risposta(dt As DataTable, risposta As String, comando As String, comando_id As String, risposta_combina As Boolean)
        Dim row As DataRow
        row = dt.NewRow
        row("comando") = comando.ToString.Trim
        row("comando_id") = comando_id
        row("risposta") = risposta
        row("combina_risposta") = risposta_combina
        dt.Rows.Add(row)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the id of the last relation row whose funzione_base matches, or 0 when none does;
    ''' the loop does not stop at the first hit. No return type is declared, so the Integer comes
    ''' back as an Object.
    ''' </summary>
    Public Shared Function get_funzionedifunzionebase(funzione_base As String, dt_relfunzione_funzionebase As DataTable)
        Dim id As Integer = 0
        For i = 0 To dt_relfunzione_funzionebase.Rows.Count - 1
            If dt_relfunzione_funzionebase.Rows(i)("funzione_base") = funzione_base Then
                id = dt_relfunzione_funzionebase.Rows(i)("id")
            End If
        Next
        Return id
    End Function
    ''' <summary>
    ''' Maps a base function id, as used in button and text box names, to its function id. The last
    ''' match wins, and 0 means there is no mapping. Callers build RowFilter strings from the
    ''' result, so a missing mapping filters for funzione=0 rather than raising an error.
    ''' </summary>
    Public Shared Function get_funzionefromfunzionebase(funzione_base As String, dt_relfunzione_funzionebase As DataTable)
        Dim id As Integer = 0
        For i = 0 To dt_relfunzione_funzionebase.Rows.Count - 1
            If dt_relfunzione_funzionebase.Rows(i)("funzione_base") = funzione_base Then
                id = dt_relfunzione_funzionebase.Rows(i)("funzione")
            End If
        Next
        Return id
    End Function
    ''' <summary>
    ''' Reverse of get_funzionefromfunzionebase: maps a function id to its base function id, with
    ''' the last match winning and 0 when absent. get_nomefunzione feeds the result to Rows.Find on
    ''' funzioni_base, and get_comandiripetitivi feeds it to check_funzioneattiva.
    ''' </summary>
    Public Shared Function get_funzioneTofunzionebase(funzione As String, dt_relfunzione_funzionebase As DataTable)
        Dim id As Integer = 0
        For i = 0 To dt_relfunzione_funzionebase.Rows.Count - 1
            If dt_relfunzione_funzionebase.Rows(i)("funzione") = funzione Then
                id = dt_relfunzione_funzionebase.Rows(i)("funzione_base")
            End If
        Next
        Return id
    End Function
    ''' <summary>
    ''' Strips CR LF and lone CR, then removes every cleanup string configured for this command and
    ''' function, comparing in upper case. The reply is upper-cased only when at least one cleanup
    ''' row exists; with none, its case is kept. A lone LF is not removed. Example: 'ab cd' with
    ''' cleanup 'CD' gives 'AB '. Both ids go into the filter unquoted and must be numeric.
    ''' </summary>
    Public Shared Function pulisci_stringa_risposta(id_comando As String, id_funzione As String, dt_bonifica As DataTable, stringa As String) As String
        Dim dv_bonifica As DataView
        dt_bonifica.DefaultView.RowFilter = "comando=" & id_comando & " and funzione=" & id_funzione
        dv_bonifica = dt_bonifica.DefaultView

        stringa = stringa.Replace(vbCrLf, "").Replace(vbCr, "")
        For Each row As DataRow In dv_bonifica.ToTable.Rows
            stringa = stringa.ToUpper.Replace(row("stringa").ToString.ToUpper, "")

        Next
        Return stringa
    End Function
    ''' <summary>
    ''' Looks up funzioni_regole_stato rows that match the rule's function, the rule id and the
    ''' exact trimmed reply. Single quotes in the reply are doubled so they stay inside the filter's
    ''' string literal. The last matching row's output wins. No match gives an empty string, which
    ''' then flows into the later formula steps of applica_regole.
    ''' </summary>
    Public Shared Function applica_stato(risposta As String, row_regola As DataRow, dt_regole_stato As DataTable)
        Dim risposta_finale As String = ""
        dt_regole_stato.DefaultView.RowFilter = "id_funzione=" & row_regola("id_funzione") & " and regola=" & row_regola("id") & " and stringa='" & risposta.ToString.Trim.Replace("'", "''") & "'"

        For Each row As Data.DataRow In dt_regole_stato.DefaultView.ToTable.Rows
            risposta_finale = row("output").ToString
        Next
        Return risposta_finale
    End Function
    ''' <summary>
    ''' Appends one diagnostic row per rule to the shared dt_risultati, building its schema the
    ''' first time, which is detected by a table with no columns. Only the first three entries of
    ''' risultato are read, so the list must hold at least three. Rows accumulate across calls,
    ''' because nothing here clears the table.
    ''' </summary>
    Public Shared Function aggiungi_risultati(row_regola As DataRow, risultato As ArrayList) As DataTable

        Dim row_risultato As DataRow
        If dt_risultati.Columns.Count = 0 Then
            Dim coppia_primaryKey(1) As DataColumn
            dt_risultati.Columns.Add("id").AutoIncrement = True
            coppia_primaryKey(0) = dt_risultati.Columns("id")
            dt_risultati.Columns.Add("regola_id")
            dt_risultati.Columns.Add("funzione")
            dt_risultati.Columns.Add("regola_nome")
            dt_risultati.Columns.Add("risultato_range")
            dt_risultati.Columns.Add("risultato_selezionati")
            dt_risultati.Columns.Add("risultato_statoOformula")
            dt_risultati.PrimaryKey = coppia_primaryKey

        End If
        row_risultato = dt_risultati.NewRow
        row_risultato("regola_id") = row_regola("id")
        row_risultato("regola_nome") = ""
        row_risultato("funzione") = row_regola("id_funzione")
        row_risultato("risultato_range") = risultato(0)
        row_risultato("risultato_selezionati") = risultato(1)
        row_risultato("risultato_statoOformula") = risultato(2)
        dt_risultati.Rows.Add(row_risultato)


        Return dt_risultati
    End Function
    ''' <summary>
    ''' Turns one reply into a display value using the rules for id_funzione. Each row of
    ''' funzioni_comandi_regole cuts the reply to byte_range, picks bytes by byte_selezionati, and
    ''' then optionally maps the text through the state table and applies the rule's formula. Its
    ''' final text is stored under nome_regola in dt_primaryKey, and each row of
    ''' funzioni_regole_combinazione then evaluates a formula over those named results. The return
    ''' value is the last combination result plus its unit. With no combinations it is the last rule
    ''' result plus unit, and with no rules either it is an empty string.
    ''' </summary>
    Public Shared Function applica_regole(risposta As String, ds_configurazione As DataSet, id_funzione As String, id_comando As String, risposta_originale As String, ds_comandi As DataSet, dt_comandiripetitivi As DataTable, dt_risposta As DataTable, dt_rispostaform As DataTable) As String
        Dim dt_comandi As DataTable
        Dim dt_primaryKey As DataTable
        Dim dt_regole_stato As DataTable
        Dim dt_regole_combinazione As DataTable
        Dim row_risultato As DataRow
        Dim risposta_comando As String = "" 'DATO IN CUI VADO À SALVARE TEMPORANEAMENTO LE RISPOSTE
        Dim array_risultanti As New ArrayList
        dt_primaryKey = New DataTable
        dt_primaryKey.Columns.Add("id").AutoIncrement = True
        dt_primaryKey.Columns.Add("nome")
        dt_primaryKey.Columns.Add("risultato")

        dt_regole_stato = ds_configurazione.Tables("funzioni_regole_stato")
        dt_regole_combinazione = ds_configurazione.Tables("funzioni_regole_combinazione")

        dt_comandi = ds_configurazione.Tables("funzioni_comandi_regole")
        dt_comandi.DefaultView.RowFilter = "id_funzione=" & id_funzione
        For Each row_comando As DataRow In dt_comandi.DefaultView.ToTable.Rows
            risposta_comando = ""
            ' array_risultanti is reused for each rule. It holds, in this order, the original
            ' reply, the reply, the range cut, the selected bytes and any state or formula
            ' results.
            array_risultanti.Clear()
            array_risultanti.Add(risposta_originale)
            array_risultanti.Add(risposta)
            ' byte_range is 'start;length', counted in characters of the reply after spaces and CR
            ' LF are removed; see the string overload of componi_string_range.
            risposta_comando = componi_string_range(risposta, row_comando("byte_range"))
            array_risultanti.Add(risposta_comando)
            ' byte_selezionati lists positions separated by ';'. They count bytes of the range cut
            ' or, when posizione_char is set, single characters.
            risposta_comando = componi_string(risposta_comando, row_comando("byte_selezionati"), 0, row_comando("posizione_char"))
            array_risultanti.Add(risposta_comando)

            'COMPONGO I DATI
            'aggiungi comando di stato
            If row_comando("stato") = True Then ' uso la risposta precendente come risposta 
                risposta_comando = applica_stato(risposta_comando, row_comando, dt_regole_stato)
                array_risultanti.Add(risposta_comando)
            End If

            If row_comando("parametro") = True Then
                risposta_comando = applica_formula(risposta_comando, row_comando)
                array_risultanti.Add(risposta_comando)
            End If

            If row_comando("simulazione") = True Then
                ' simulazione applies the same formula again to the value already produced, so
                ' with both flags set the formula runs twice in a row.
                risposta_comando = applica_formula(risposta_comando, row_comando)
                array_risultanti.Add(risposta_comando)
            End If

            ' The stored result has no unit. The unit is appended only to risposta_comando, which
            ' matters only for the last rule when no combination follows.
            row_risultato = dt_primaryKey.NewRow
            row_risultato("nome") = row_comando("nome_regola")
            row_risultato("risultato") = risposta_comando
            dt_primaryKey.Rows.Add(row_risultato)

            aggiungi_risultati(row_comando, array_risultanti)
            risposta_comando = risposta_comando & " " & row_comando("unita_misura").ToString

        Next
        dt_regole_combinazione.DefaultView.RowFilter = "id_funzione=" & id_funzione


        For Each row_comando As Object In dt_regole_combinazione.DefaultView.ToTable.Rows
            ' Rule results are found in dt_primaryKey by name. Each combination overwrites
            ' risposta_comando, so only the last one reaches the caller.
            risposta_comando = applicata_formulacombinata(dt_primaryKey, row_comando("formula").ToString, row_comando("valuta_matematica"))

            array_risultanti.Add(risposta_comando)
            risposta_comando = risposta_comando & " " & row_comando("unita_misura").ToString
        Next

        Return risposta_comando
    End Function
    ''' <summary>
    ''' Reads the first bracketed token of the rule's formula as a conversion name (see
    ''' Calcolacomando), applies it to risposta, and puts that one result in place of every
    ''' bracketed token. The text is then evaluated with NCalc only when valuta_matematica is set;
    ''' if evaluation throws, the substituted text is returned. Example: '[HEXTOHEX]+1' with reply
    ''' '12' becomes '12+1' and gives 13. With valuta_matematica off, the bare conversion result
    ''' '12' is returned instead of the substituted formula. An empty formula returns risposta
    ''' unchanged.
    ''' </summary>
    Public Shared Function applica_formula(risposta As String, row_regola As DataRow) As String
        Dim comando As String = row_regola("formula").ToString
        Dim parentesiquadre As String() = GetComandiParentesi(comando)

        'sostituisco [x] con la funzione di sin
        Dim risultato As String = Calcolacomando(parentesiquadre(0), New String() {risposta})
        Dim i As Integer = 0
        For i = 0 To parentesiquadre.Length - 1
            comando = comando.Replace("[" & parentesiquadre(i) & "]", risultato)
        Next

        If comando.ToString <> "" Then
            Dim e As New NCalc.Expression(comando)

            Try
                If row_regola("valuta_matematica") = True Then
                    risultato = e.Evaluate.ToString
                End If

            Catch ex As Exception
                risultato = comando
            End Try
        End If
        Return risultato
    End Function
    ''' <summary>
    ''' Works like applica_formula, except that the first bracket may name a position function.
    ''' POSIZIONEHEXRANGE sends its first two comma-separated parameters to
    ''' regole.posizione_range_byte_hex, the two DELPHI names pass their parameter list to
    ''' Calcolacomando, and any other name converts risposta. The substituted formula is always
    ''' evaluated when it is not empty, with no Try, so an expression NCalc cannot parse reaches the
    ''' caller. A formula without brackets leaves risultato unset, so an empty formula returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function applica_formulacombinata(risposta As String, row_regola As DataRow) As String
        Dim comando As String = row_regola("formula").ToString
        Dim parentesiquadre As String() = GetComandiParentesi(comando)
        Dim parentesitonde As String()
        Dim risultato As String

        ' Count > 1 means at least one bracket (GetComandiParentesi leaves a trailing slot).
        If parentesiquadre.Count > 1 Then

            If InStr(parentesiquadre(0).ToString, "POSIZIONEHEXRANGE") <> 0 Then
                'estraggo i parametri
                parentesitonde = GetParametriParentesirotonde(parentesiquadre(0))

                'eseguo la funzione sulla risposta estrapolata dai parametri
                Dim custom_function_resultparam As String = regole.posizione_range_byte_hex(parentesitonde(0), parentesitonde(1))

                'inferisco il valore con [sin(x)]
                risultato = custom_function_resultparam
            ElseIf InStr(parentesiquadre(0).ToString, "POSIZIONERANGEDELPHI3") <> 0 Then
                'estraggo i parametri
                parentesitonde = GetParametriParentesirotonde(parentesiquadre(0))

                'eseguo la funzione sulla risposta estrapolata dai parametri
                Dim custom_function_resultparam As String = Calcolacomando(parentesiquadre(0), parentesitonde)

                'inferisco il valore con [sin(x)]
                risultato = custom_function_resultparam

            ElseIf InStr(parentesiquadre(0).ToString, "POSIZIONEDELPHI2012") <> 0 Then
                'estraggo i parametri
                parentesitonde = GetParametriParentesirotonde(parentesiquadre(0))

                'eseguo la funzione sulla risposta estrapolata dai parametri
                Dim custom_function_resultparam As String = Calcolacomando(parentesiquadre(0), parentesitonde)

                'inferisco il valore con [sin(x)]
                risultato = custom_function_resultparam
            Else
                'sostituisco [x] con la funzione di sin
                risultato = Calcolacomando(parentesiquadre(0), New String() {risposta})

            End If
        End If


        'sostituisco [x] con la funzione di sin
        Dim i As Integer = 0
        For i = 0 To parentesiquadre.Length - 1
            comando = comando.Replace("[" & parentesiquadre(i) & "]", risultato)
        Next

        If comando.ToString <> "" Then
            Dim e As New NCalc.Expression(comando)
            risultato = e.Evaluate.ToString
        End If

        Return risultato
    End Function
    ''' <summary>
    ''' Evaluates a combination formula over the results stored by applica_regole. Each '(NAME)' in
    ''' the upper-cased formula is replaced by that rule's result, so names match whatever their
    ''' case, but the whole formula ends up in upper case. Example: results SPEED=40 and K=2 with
    ''' '(speed)*(k)' give '40*2', which evaluates to 80 when valuta_matematica is set. The first
    ''' bracketed token is then resolved as in applica_formulacombinata, except that the DELPHI
    ''' position functions call regole directly with three parameters.
    ''' </summary>
    Public Shared Function applicata_formulacombinata(risultati As DataTable, formula As String, valuta_matematica As Boolean)
        Dim risultato As String
        Dim parentesiquadre As String()

        Dim parentesitonde As String()
        Try
            For Each row_risultato In risultati.Rows
                ' A name is replaced only where it is written inside parentheses exactly; a name
                ' with no stored result stays in the text.
                formula = formula.ToUpper.Replace("(" & row_risultato("nome").ToString.ToUpper & ")", row_risultato("risultato").ToString)

            Next

            risultato = formula
            parentesiquadre = GetComandiParentesi(formula)

            If parentesiquadre.Count > 1 Then
                If InStr(parentesiquadre(0).ToString, "POSIZIONEHEXRANGE") <> 0 Then
                    'estraggo i parametri
                    parentesitonde = GetParametriParentesirotonde(parentesiquadre(0))

                    'eseguo la funzione sulla risposta estrapolata dai parametri
                    Dim custom_function_resultparam As String = regole.posizione_range_byte_hex(parentesitonde(0), parentesitonde(1))

                    'inferisco il valore con [sin(x)]
                    risultato = custom_function_resultparam
                ElseIf InStr(parentesiquadre(0).ToString, "POSIZIONERANGEDELPHI3") <> 0 Then
                    'estraggo i parametri
                    parentesitonde = GetParametriParentesirotonde(parentesiquadre(0))

                    'eseguo la funzione sulla risposta estrapolata dai parametri
                    Dim custom_function_resultparam As String = regole.PosizioneHexdelphi3(parentesitonde(0), parentesitonde(1), parentesitonde(2))

                    'inferisco il valore con [sin(x)]
                    risultato = custom_function_resultparam
                ElseIf InStr(parentesiquadre(0).ToString, "POSIZIONEDELPHI2012") <> 0 Then
                    'estraggo i parametri
                    parentesitonde = GetParametriParentesirotonde(parentesiquadre(0))

                    'eseguo la funzione sulla risposta estrapolata dai parametri
                    Dim custom_function_resultparam As String = regole.PosizioneHexdelphi2012(parentesitonde(0), parentesitonde(1), parentesitonde(2))

                    'inferisco il valore con [sin(x)]
                    risultato = custom_function_resultparam
                Else
                    'sostituisco [x] con la funzione di sin
                    risultato = Calcolacomando(parentesiquadre(0), New String() {risultato})

                End If
            End If


            'sostituisco [x] con la funzione di sin
            Dim i As Integer = 0
            ' Every bracketed token, not only the first, is replaced by the single result. The
            ' trailing Nothing slot from GetComandiParentesi becomes '[]' in this replacement.
            For i = 0 To parentesiquadre.Length - 1
                formula = formula.Replace("[" & parentesiquadre(i) & "]", risultato)
            Next

            If formula.ToString <> "" Then
                Try
                    ' RoundAwayFromZero makes NCalc's Round send halves away from zero, so
                    ' Round(2.5) gives 3 instead of the banker's 2. With valuta_matematica off,
                    ' the substituted formula is returned when no bracket was resolved, and the
                    ' bracket's result alone when one was. A failed evaluation returns the
                    ' substituted formula.
                    Dim e As New NCalc.Expression(formula.ToString, NCalc.EvaluateOptions.RoundAwayFromZero)
                    If valuta_matematica Then
                        risultato = e.Evaluate.ToString
                    End If

                Catch ex As Exception
                    risultato = formula
                End Try


            End If
        Catch
            ' Any earlier failure, such as a position function given too few parameters, returns
            ' the formula as far as it had been substituted.
            risultato = formula
        End Try

        Return risultato
    End Function
    ''' <summary>
    ''' Converts valore(0) into another form chosen by the name inside comando. With no recognised
    ''' name, or with an empty or Nothing comando, valore(0) comes back unchanged; valore must hold
    ''' at least one element. The checks are independent case-insensitive Ifs in a fixed order, and
    ''' a later match overwrites an earlier one.
    ''' </summary>
    Public Shared Function Calcolacomando(comando As String, valore() As String)
        If IsNothing(comando) Then comando = ""
        Dim risultato As String = valore(0).ToString
        If InStr(comando.ToString.ToUpper, "HEXTOHEX", CompareMethod.Text) Then risultato = valore(0).ToString
        If InStr(comando.ToString.ToUpper, "HEXTODEC", CompareMethod.Text) Then risultato = regole.HexToDec(valore(0).ToString)
        If InStr(comando.ToString.ToUpper, "HEXTOCHAR", CompareMethod.Text) Then risultato = regole.HexToChar(valore(0).ToString)
        If InStr(comando.ToString.ToUpper, "HEXTOASCII", CompareMethod.Text) Then risultato = regole.HexToAscii(valore(0).ToString)
        If InStr(comando.ToString.ToUpper, "POSIZIONEHEX", CompareMethod.Text) Then risultato = regole.PosizioneHex(valore(0).ToString)
        ' These conversions read valore(1) and valore(2). Called with a one-element array, as
        ' applica_formula does, they raise IndexOutOfRangeException.
        If InStr(comando.ToString.ToUpper, "POSIZIONEDELPHI2012", CompareMethod.Text) Then risultato = regole.PosizioneHexdelphi2012(valore(0).ToString, valore(1).ToString, valore(2).ToString)
        If InStr(comando.ToString.ToUpper, "POSIZIONERANGEDELPHI3", CompareMethod.Text) Then risultato = regole.PosizioneHexdelphi3(valore(0).ToString, valore(1).ToString, valore(2).ToString)
        If InStr(comando.ToString.ToUpper, "POSIZIONETRECIFRE", CompareMethod.Text) Then risultato = regole.PosizioneHexRangeTreCifre(valore(0).ToString)
        ' POSIZIONEHEXRANGE also contains POSIZIONEHEX, so for that name PosizioneHex runs first
        ' on valore(0) and its result is then replaced by PosizioneHexRange's. An exception from
        ' the first call still stops the method.
        If InStr(comando.ToString.ToUpper, "POSIZIONEHEXRANGE", CompareMethod.Text) Then risultato = regole.PosizioneHexRange(valore(0).ToString, valore(1).ToString)

        Return risultato
    End Function
    ''' <summary>
    ''' Returns the text inside each [...] pair. The pattern is non-greedy, so '[A][B]' gives 'A'
    ''' and 'B' rather than 'A][B'. The array is sized matches.Count + 1, so it always ends with a
    ''' Nothing slot: no brackets gives {Nothing}, and one bracket gives {token, Nothing}. The
    ''' callers' Count &gt; 1 tests and their '[' &amp; slot &amp; ']' replacements depend on this
    ''' shape.
    ''' </summary>
    Public Shared Function GetComandiParentesi(valore As String) As String()


        Dim regex As String = "\[(.*?)\]"
        Dim matches As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(valore, regex)
        Dim arrayRisultato(matches.Count) As String

        For i As Integer = 0 To matches.Count - 1
            arrayRisultato(i) = matches.Item(i).Groups(1).Value
        Next i
        Return arrayRisultato

    End Function
    ''' <summary>
    ''' Splits the content of the first (...) pair on commas and ignores any later pairs; the
    ''' entries are not trimmed. Example: 'POSIZIONEHEXRANGE(3, 2)' gives {'3', ' 2'}. Without any
    ''' parentheses, slot 0 is Nothing and Split throws a NullReferenceException, which
    ''' applicata_formulacombinata's outer Try catches.
    ''' </summary>
    Public Shared Function GetParametriParentesirotonde(valore As String) As String()


        Dim regex As String = "\(([^)]*)\)"

        Dim matches As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(valore, regex)
        Dim arrayRisultato(matches.Count) As String

        For i As Integer = 0 To matches.Count - 1
            arrayRisultato(i) = matches.Item(i).Groups(1).Value
        Next i
        Dim arraycomandi As String() = arrayRisultato(0).Split(",")
        Return arraycomandi

    End Function
    ''' <summary>
    ''' Marks rows whose command is blank after trimming with Delete. For rows already accepted this
    ''' only flags them, so Rows.Count and the indexes stay stable during the loop, and
    ''' AcceptChanges must follow to drop the rows. Reading a flagged row's fields throws
    ''' DeletedRowInaccessibleException.
    ''' </summary>
    Public Shared Function pulisci_dtcomandi(dt As DataTable) As DataTable
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("comando").ToString.Trim = "" Then
                dt.Rows(i).Delete()
            End If

        Next
        Return dt
    End Function
    ''' <summary>
    ''' Reads the text as two-digit hex codes after removing spaces and turning ':' into '0', and
    ''' returns the decoded characters trimmed. Example: '41 42' gives 'AB'. When the decoded text
    ''' is blank, as for '20 20', the cleaned hex '2020' is returned instead. An odd digit count
    ''' makes Substring throw on the last pair, and a pair that is not hex makes CInt throw.
    ''' </summary>
    Public Shared Function converti_hex_tochar(str As String)
        Dim risposta As String = ""


        'PULISCO LA STRINGA DAGLI SPAZI E INSERISCO :
        str = str.Replace(" ", "").Replace(":", "0")
        For i = 0 To str.Length - 1 Step 2
            risposta = risposta + ChrW(CInt("&H" + str.Substring(i, 2)))
        Next
        If risposta.ToString.Trim = "" Then
            risposta = str
        End If
        Return risposta.ToString.Trim
    End Function
    ''' <summary>
    ''' Concatenates the bytes at the listed positions of the space-free string. In byte mode,
    ''' position p takes hex characters 2p and 2p+1; in character mode it takes the single character
    ''' at p. Example: '41 0C 1A' with {'0', '2'} gives '411A'. Positions are strings converted
    ''' implicitly. This overload has no Try, so a position past the end throws, and an empty array
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function componi_string(str As String, posizioni() As String, start_string As Integer, posizione_char As Boolean)
        Dim risposta As String
        str = str.Replace(" ", "") 'tolgo tutti gli spazi dalla strinnga
        If posizione_char = False Then
            For i = 0 To posizioni.Length - 1
                risposta = risposta + str.Substring(posizioni(i) * 2, 2)
            Next
        Else
            For i = 0 To posizioni.Length - 1
                risposta = risposta + str.Substring(posizioni(i), 1)
            Next
        End If
        Return risposta


    End Function
    ''' <summary>
    ''' Same selection, with the positions given as one ';'-separated string. Example: '41 0C 1A F8'
    ''' with '1;3' gives '0CF8'. Any failure, such as a position past the end or a non-numeric
    ''' entry, returns the whole space-free input instead of throwing.
    ''' </summary>
    Public Shared Function componi_string(str As String, posizioni As String, start_string As Integer, posizione_char As Boolean)
        Dim risposta As String
        Dim posizione As String() = posizioni.Split(";")
        str = str.Replace(" ", "") 'tolgo tutti gli spazi dalla strinnga
        Try
            If posizione_char = False Then
                For i = 0 To posizione.Length - 1
                    risposta = risposta + str.Substring(posizione(i) * 2, 2)
                Next
            Else
                For i = 0 To posizione.Length - 1
                    risposta = risposta + str.Substring(posizione(i), 1)
                Next
            End If


        Catch ex As Exception
            risposta = str
        End Try

        Return risposta


    End Function
    ''' <summary>
    ''' a is a length, not an end index, because Substring takes a start and a count: 'AB CD EF'
    ''' with da 2 and a 2 gives 'CD'. Spaces, CR LF and lone CR are removed first, and a range past
    ''' the end throws.
    ''' </summary>
    Public Shared Function componi_string_range(ByVal str As String, ByVal da As Integer, ByVal a As Integer)
        str = str.Replace(" ", "").Replace(vbCrLf, String.Empty).Replace(vbCr, String.Empty) 'tolgo tutti gli spazi dalla strinnga
        Dim risposta As String

        risposta = risposta + str.Substring(da, a)

        Return risposta


    End Function
    ''' <summary>
    ''' range is 'start;length' in characters of the cleaned text. Example: '41 0C 1A F8' with '4;4'
    ''' gives '1AF8'. A missing part, a non-number or a range past the end returns the whole cleaned
    ''' text. Unlike the other overload, this one leaves a lone CR in place.
    ''' </summary>
    Public Shared Function componi_string_range(ByVal str As String, ByVal range As String)
        str = str.Replace(" ", "").Replace(vbCrLf, String.Empty) 'tolgo tutti gli spazi dalla strinnga
        Dim risposta As String
        Dim range_string As String() = range.Split(";")
        Try
            risposta = risposta + str.Substring(CInt(range_string(0)), CInt(range_string(1)))
        Catch ex As Exception
            risposta = str
        End Try

        Return risposta


    End Function

    ''' <summary>
    ''' Drops the first da characters of the cleaned text and keeps the two-character pairs whose
    ''' index is listed in posizioni. i / 2 is a Double turned into text for the lookup, so only
    ''' even offsets give whole numbers ('0', '1', ...) that can equal an entry. Example: '41 0C 1A'
    ''' with da 2 and {'1'} leaves '0C1A' and returns '1A'.
    ''' </summary>
    Public Shared Function componi_string_start(ByVal str As String, ByVal da As Integer, posizioni() As String)
        Dim risposta As String = ""
        str = str.Replace(" ", "").Replace(":", "0") 'tolgo tutti gli spazi e sovrascivo due puntini con un 0
        str = str.Substring(da, str.Length - da)
        For i = 0 To str.Length - 1
            If posizioni.Contains(i / 2) Then
                risposta = risposta + str.Substring(i, 2)
            End If

        Next


        Return risposta


    End Function
    ''' <summary>
    ''' Gives txt a balloon tooltip whose title and text come from the description row of the page's
    ''' function table; with several matching rows, the last one wins. id_funzione goes into the
    ''' filter unquoted and must be numeric.
    ''' </summary>
    Public Shared Sub creatooltip(ByRef txt As Windows.Forms.TextBox, id_funzione As String, ds As DataSet, tipo As tipo_pagina)
        Dim toolTip1 As New ToolTip
        toolTip1.InitialDelay = 100
        toolTip1.ReshowDelay = 100
        toolTip1.IsBalloon = True
        toolTip1.ToolTipIcon = ToolTipIcon.Info

        Dim dt As New DataView
        Select Case tipo
            Case tipo_pagina.PAGINA_INFOECU
                ds.Tables("funzioni_identificazione").DefaultView.RowFilter = "funzione=" & id_funzione
                dt = ds.Tables("funzioni_identificazione").DefaultView
            Case tipo_pagina.PAGINA_PARAMETRI
                ds.Tables("funzioni_parametri").DefaultView.RowFilter = "funzione=" & id_funzione
                dt = ds.Tables("funzioni_parametri").DefaultView
            Case tipo_pagina.PAGINA_SIMULA
                ds.Tables("funzioni_simulazione").DefaultView.RowFilter = "funzione=" & id_funzione
                dt = ds.Tables("funzioni_simulazione").DefaultView
            Case tipo_pagina.PAGINA_VALES
                ds.Tables("funzioni_vales").DefaultView.RowFilter = "funzione=" & id_funzione
                dt = ds.Tables("funzioni_vales").DefaultView
            Case tipo_pagina.PAGINA_ERRORI
                ds.Tables("funzioni_errori").DefaultView.RowFilter = "funzione=" & id_funzione
                dt = ds.Tables("funzioni_errori").DefaultView
        End Select

        For Each row As DataRow In dt.ToTable.Rows
            toolTip1.ToolTipTitle = row("descrizione_breve")
            toolTip1.SetToolTip(txt, row("descrizione").ToString)
        Next
    End Sub
    ''' <summary>
    ''' Empties the configuration tables, the background commands and the active-function list.
    ''' dt_ripetitivi is cleared separately, by Cancella_dt_ripetitivi or
    ''' disabilita_timers_Strumento.
    ''' </summary>
    Public Shared Sub cancella_configurazionestrumento()
        ds_configurazione.Tables.Clear()
        dt_comandibackground.Rows.Clear()
        funzioniattive.Clear()
    End Sub
    ''' <summary>
    ''' Removes the rows but keeps the columns and primary key, unlike the Reset in
    ''' esegui_funzione_parametri.
    ''' </summary>
    Public Shared Sub Cancella_dt_ripetitivi()
        dt_ripetitivi.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Creates a log file in the application folder and makes it the target of later Scrivi_log
    ''' calls through Current_log. The file is named TDS_ plus the current date and time, with '/'
    ''' and ':' dropped and spaces turned into '_'. The name follows the current culture's format.
    ''' The file is opened in append mode, so two calls within one second write into the same file.
    ''' </summary>
    Public Shared Sub crea_log(nome_strumento As String, nome_marca As String, nome_modello As String, nome_motorizzazione As String, nome_codice_motore As String, impianto As String, connettore As String)

        Dim myFile As String = "TDS_" + DateTime.Now.ToString.Replace("/", "").Replace(" ", "_").Replace(":", "") + ".txt"
        Dim objWriter As New System.IO.StreamWriter(Application.StartupPath & "\" & myFile.ToString, True)
        Current_log = myFile
        'Raccolta di alcuni dati
        objWriter.WriteLine("INIZIO LOG - " + DateTime.Now.ToString)
        objWriter.WriteLine("STRUMENTO " + nome_strumento.ToString.ToUpper)
        objWriter.WriteLine("MARCA " + nome_marca.ToString.ToUpper)
        objWriter.WriteLine("MODELLO " + nome_modello.ToString.ToUpper)
        objWriter.WriteLine("MOTORIZZAZIONE " + nome_motorizzazione.ToString.ToUpper)
        objWriter.WriteLine("CODICE MOTORE " + nome_codice_motore.ToString.ToUpper)
        objWriter.WriteLine("IMPIANTO " + impianto.ToString.ToUpper)
        objWriter.WriteLine("CONNETTORE " + connettore.ToString.ToUpper)
        objWriter.WriteLine("")
        objWriter.WriteLine("------------------------------------------------------")
        objWriter.WriteLine("")
        objWriter.Close()


    End Sub
    Public Shared Sub Scrivi_log(filename As String, testo As String, categoria As String)
        ' Appends one line to the log crea_log started; before any log is started there is none.
        If filename = "" Then Exit Sub
        ' The file is reopened for every line and closed straight after, so each entry is on disk
        ' before the call returns. A line is the timestamp, the category and the text, separated
        ' by tabs.
        Dim objWriter As New System.IO.StreamWriter(Application.StartupPath & "\" & filename, True)
        objWriter.WriteLine(DateTime.Now.ToString + vbTab + categoria + vbTab + testo)
        objWriter.Close()
    End Sub
    ''' <summary>
    ''' Resolves a function id to its base function's name. get_funzioneTofunzionebase gives the
    ''' base id, and Rows.Find looks it up by funzioni_base's primary key. A missing key, no
    ''' matching row or a missing table all end in the fixed error text, which then appears in the
    ''' log instead of a name.
    ''' </summary>
    Public Shared Function get_nomefunzione(id_funzione As String) As String
        Dim nome_funzione As String = ""
        Try
            nome_funzione = ds_configurazione.Tables("funzioni_base").Rows.Find(get_funzioneTofunzionebase(id_funzione, ds_configurazione.Tables("rel_funzione_funzionebase")))("nome").ToString
        Catch ex As Exception
            nome_funzione = "LOG -ERROR - NOME FUNZIONE"
        End Try

        Return nome_funzione
    End Function
    ''' <summary>
    ''' Checks the given credentials directly with the service. Unlike most calls here, it sends no
    ''' stored credentials from settings.
    ''' </summary>
    Public Shared Function verifica_utente(utente As String, password As String) As Boolean
        Dim ws As New ServiceReference1.ServiceClient
        Dim esiste As Boolean = False
        esiste = ws.verificautente(utente, password)
        ws.Close()
        Return esiste
    End Function
    Public Shared Function nome_cliente(utente As String) As String
        Dim ws As New ServiceReference1.ServiceClient
        Dim nomecliente As String = ""
        nomecliente = ws.nome_cliente(utente, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return nomecliente
    End Function
    ''' <summary>
    ''' Returns the user id the service holds for user_id, authenticating the request with the
    ''' stored credentials.
    ''' </summary>
    Public Shared Function get_idutente(user_id As String) As String
        Dim ws As New ServiceReference1.ServiceClient
        Dim idutente As String = ""
        idutente = ws.Getidutente(user_id, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return idutente
    End Function
    Public Shared Function get_listastrumenti() As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As New DataSet
        ds = ws.GetStrumenti(My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_bancadaticategoria() As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetCategoriabancadati(My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_sistemicategoria() As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetCategoriasistemi(My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function


    ''' <summary>
    ''' Brand, model, engine and engine-code lookups each come in two forms. One is plain; the
    ''' _funzioni form also sends id_strumento, after the credentials, to a separate service
    ''' operation.
    ''' </summary>
    Public Shared Function get_marche(tipo_veicolo As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetMarca(tipo_veicolo, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_marche_funzioni(tipo_veicolo As String, id_strumento As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetMarca_funzioni_strumento(tipo_veicolo, My.Settings.user_id.ToString, My.Settings.password.ToString, id_strumento)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_modelli(marca As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetModelli(marca, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_modelli_funzioni(marca As String, id_strumento As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetModelli_funzioni_strumento(marca, My.Settings.user_id.ToString, My.Settings.password.ToString, id_strumento)
        ws.Close()
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' id_categoria is the only Integer filter; all seven filters go to the service ahead of the
    ''' stored credentials.
    ''' </summary>
    Public Shared Function get_bancadati(id_marca As String, id_modello As String, id_motorizzazione As String, id_codicemotore As String, id_categoria As Integer, id_sistema As String, id_impianto As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetBancadati(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_categoria, id_sistema, id_impianto, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_anomalie(id_marca As String, id_modello As String, id_motorizzazione As String, id_codicemotore As String, id_sistema As String, id_impianto As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetAnomalie(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_motorizzazioni(modello As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetMotorizzazioni(modello, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_motorizzazioni_funzioni(modello As String, id_strumento As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetMotorizzazioni_funzioni_strumento(modello, My.Settings.user_id.ToString, My.Settings.password.ToString, id_strumento)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_codicemotore(marca As String, modello As String, motorizzazione As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetCodiceMotore(marca, modello, motorizzazione, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_codicemotore_funzioni(marca As String, modello As String, motorizzazione As String, id_Strumento As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetCodiceMotore_funzioni_strumento(marca, modello, motorizzazione, My.Settings.user_id.ToString, My.Settings.password.ToString, id_Strumento)
        ws.Close()
        Return ds.Tables(0)


    End Function
    Public Shared Function get_sistema() As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetSistema(My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_sistema_funzioni() As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetSistema_funzioni(My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_sistema_codicemotore_funzioni(codicemotore As String, id_strumento As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetSistema_codicemotore_funzioni_strumento(codicemotore, My.Settings.user_id.ToString, My.Settings.password.ToString, id_strumento)
        ws.Close()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Installation lookups, by engine code alone or by engine code and system, each also have a
    ''' _funzioni form that calls its own service operation.
    ''' </summary>
    Public Shared Function get_impianto(codicemotore As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetImpianti(codicemotore, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_impianto_codicemotoresistema(codicemotore As String, sistema As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetImpianti_codicemotoresistema(codicemotore, sistema, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_impianto_funzioni(codicemotore As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetImpianti_funzioni(codicemotore, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_impianto_codicemotoresistema_funzioni(codicemotore As String, sistema As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetImpianti_codicemotoresistema_funzioni(codicemotore, sistema, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_connettore(id_strumento As String, id_impianto As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.GetConnettore(My.Settings.user_id.ToString, My.Settings.password.ToString, id_strumento, id_impianto)
        ws.Close()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Returns the service's whole DataSet. The call passes id_strumento after the vehicle ids and
    ''' before the credentials, not first as in this method's own parameter list.
    ''' </summary>
    Public Shared Function get_configurazionestrumento(id_strumento As String, id_impianto As String, id_marca As String, id_modello As String, id_motorizzazione As String, id_codicemotore As String) As DataSet
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As New DataSet
        ds = ws.Getconfigurazionestrumento(id_impianto, id_marca, id_modello, id_motorizzazione, id_codicemotore, id_strumento, My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds
    End Function
    Public Shared Function get_categoriaprodotti() As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.Get_carrello_categorieprodotti(My.Settings.user_id.ToString, My.Settings.password.ToString)
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_prodotti(id_categoria As String) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.Get_carrello_prodotti(My.Settings.user_id.ToString, My.Settings.password.ToString, id_categoria)
        ws.Close()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Handles each configuration row of the instrument. When forza_porta is set, the port name and
    ''' speed are copied from the row into the settings; otherwise cercaseriale probes every port.
    ''' Settings are saved after each row, and with no matching row nothing changes. id_strumento
    ''' goes into the filter unquoted and must be numeric.
    ''' </summary>
    Public Shared Sub Salva_impostazioniseriale(id_strumento As String, dt As DataTable)

        dt.DefaultView.RowFilter = "id_strumento=" & id_strumento
        For Each row As DataRow In dt.DefaultView.ToTable.Rows
            If row("forza_porta") = True Then
                My.Settings.forza_porta = row("forza_porta")
                My.Settings.seriale_porta = row("seriale_nomeporta")
                My.Settings.seriale_velocita = row("seriale_velocita")
            Else
                cercaseriale()
            End If


            My.Settings.Save()
        Next
    End Sub
    ''' <summary>
    ''' Probes every serial port at 38400 and then at 500000 baud. For each attempt it sends ATH1
    ''' and waits 500 ms. A reply that reads exactly OK, once the echo and '&gt;' are removed,
    ''' counts as a hit and saves that port and speed. The scan does not stop at a hit, so the last
    ''' responding pair wins, and with three ports the scan takes at least 3 seconds. A port that
    ''' cannot be opened is skipped, so the saved settings stay as they were if no port answers.
    ''' </summary>
    Public Shared Sub cercaseriale()
        Dim s As New Ports.SerialPort
        Dim velocita_ports() As String = {"38400", "500000"}

        Dim i As Integer = 0
        Dim data As String = ""
        Dim ports As String() = System.IO.Ports.SerialPort.GetPortNames()

        For Each p As String In ports
            s.PortName = p.ToString
            For i = 0 To velocita_ports.Count - 1
                Try
                    s.BaudRate = velocita_ports(i).ToString
                    s.Open()
                    s.WriteLine("ATH1" & vbCrLf)
                    Thread.Sleep(500)
                    data = s.ReadExisting.Replace("ATH1", "").Replace(">", "")

                    If data.ToString.ToUpper.Trim = "OK" Then
                        My.Settings.seriale_porta = p
                        My.Settings.seriale_velocita = velocita_ports(i).ToString
                        My.Settings.Save()
                    End If
                    s.Close()
                Catch ex As Exception
                    data = 0
                End Try

            Next

        Next
    End Sub
    ''' <summary>
    ''' Counts the instrument as connected when the saved port opens at the saved speed. Nothing is
    ''' sent, so any device on that port passes. On failure, box_messaggio is shown modally before
    ''' False is returned.
    ''' </summary>
    Public Shared Function check_strumentocollegato() As Boolean
        Dim controllo As Boolean = False
        Dim s As New Ports.SerialPort
        s.PortName = My.Settings.seriale_porta
        s.BaudRate = My.Settings.seriale_velocita
        Try
            s.Open()
            controllo = True
            s.Close()
        Catch ex As Exception
            s.Close()
            controllo = False

        End Try
        If Not controllo Then
            box_messaggio.ProgressBar1.Visible = False
            box_messaggio.lb_messaggio.Text = "Strumento non collegato"
            box_messaggio.ShowDialog()
        End If
        s.Dispose()
        Return controllo
    End Function
    ''' <summary>
    ''' Copies the debug flag into the settings and the purchase-check switch into
    ''' disattiva_checkacquisto, which controlla_funzioneacquisto and check_acqusitataonly read.
    ''' With several rows, the last one wins.
    ''' </summary>
    Public Shared Sub Salvaimpostazionidebug(id_strumento As String, dt As DataTable)

        dt.DefaultView.RowFilter = "id_strumento=" & id_strumento
        For Each row As DataRow In dt.DefaultView.ToTable.Rows
            My.Settings.attiva_debug = row("attivo_tds_debug")
            disattiva_checkacquisto = row("disattiva_checkacquisto")
            My.Settings.Save()
        Next
    End Sub
    ''' <summary>
    ''' Closes the port first because SerialPort refuses a PortName change while it is open. The
    ''' port is not reopened here, because invia_comandi and sendObdRequest open it on demand.
    ''' </summary>
    Public Shared Sub SET_seriale(ByRef seriale As System.IO.Ports.SerialPort)
        If seriale.IsOpen Then
            seriale.Close()
        End If
        seriale.BaudRate = My.Settings.seriale_velocita.ToString
        seriale.PortName = My.Settings.seriale_porta.ToString
    End Sub
    ''' <summary>
    ''' Shows a message for a command whose messaggio flag is set. With condizione '=', the positive
    ''' text is chosen when the expected risposta occurs anywhere in the reply, compared trimmed and
    ''' upper-cased. '&lt;&gt;' chooses the positive text when it does not occur, an empty condition
    ''' always takes it, and any other value leaves no text. Example: expected '41' and reply '7E8
    ''' 41 00' with '=' give the positive text. An empty expected value counts as found in any
    ''' non-empty reply.
    ''' </summary>
    Public Shared Sub crea_messaggio(row_comando As DataRow, risposta As String)
        If row_comando("messaggio") = True Then
            Dim messaggio As String = ""
            Select Case row_comando("condizione").ToString.Trim
                Case "="
                    If InStr(risposta.ToString.ToUpper.Trim, row_comando("risposta").ToString.ToUpper.Trim) > 0 Then
                        messaggio = row_comando("messaggio_positivo").ToString.Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
                    Else
                        messaggio = row_comando("messaggio_negativo").ToString.Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
                    End If
                Case "<>"
                    If InStr(risposta.ToString.ToUpper.Trim, row_comando("risposta").ToString.ToUpper.Trim) = 0 Then
                        messaggio = row_comando("messaggio_positivo").ToString.Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
                    Else
                        messaggio = row_comando("messaggio_negativo").ToString.Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
                    End If
                Case ""
                    messaggio = row_comando("messaggio_positivo")
            End Select

            ' Only two flag combinations reconfigure the box. Confirmation without timeout shows
            ' the close button and hides the progress bar. Timeout without confirmation hides the
            ' close button, sets the bar maximum to messaggio_timeout_secondi with a floor of 200
            ' (50 gives 200, while 300 stays 300), and starts box_messaggio.Timer1 at 1 ms. Any
            ' other combination leaves the controls as the box's previous use left them.
            If row_comando("messaggio_conferma") = True And row_comando("messaggio_timeout") = False Then
                box_messaggio.ProgressBar1.Enabled = False
                box_messaggio.ProgressBar1.Visible = False
                box_messaggio.ProgressBar1.Minimum = 0
                box_messaggio.lb_messaggio.Text = messaggio
                box_messaggio.bt_chiudi.Visible = True
                box_messaggio.bt_chiudi.Enabled = True
            End If

            If row_comando("messaggio_conferma") = False And row_comando("messaggio_timeout") = True Then
                box_messaggio.ProgressBar1.Enabled = True
                box_messaggio.ProgressBar1.Visible = True
                box_messaggio.ProgressBar1.Value = 0
                box_messaggio.ProgressBar1.Minimum = 0
                box_messaggio.ProgressBar1.Maximum = If(row_comando("messaggio_timeout_secondi") < 200, 200, row_comando("messaggio_timeout_secondi"))
                box_messaggio.Timer1.Interval = 1
                box_messaggio.Timer1.Enabled = True
                box_messaggio.Timer1.Start()
                box_messaggio.lb_messaggio.Text = messaggio
                box_messaggio.bt_chiudi.Visible = False
                box_messaggio.bt_chiudi.Enabled = False
            End If

            ' Blank text shows nothing. messaggio_continuabackground picks Show, which returns at
            ' once, over ShowDialog, which blocks the caller, for instance invia_comandi's loop,
            ' until the box closes.
            If messaggio.Trim <> "" Then
                box_messaggio.ProgressBar1.Value = 0
                box_messaggio.ProgressBar1.Minimum = 0
                If row_comando("messaggio_continuabackground") = True Then
                    box_messaggio.Show()
                    box_messaggio.Focus()
                Else
                    box_messaggio.ShowDialog()
                End If


            End If

        End If
    End Sub
    ''' <summary>
    ''' Sends the stored credentials, the instrument, the serial number, the processor id, the first
    ''' local address and the host name to the service. The licence is accepted only when the first
    ''' reply row has licenziato set and the serial number is not empty. A reply table without rows
    ''' makes Rows(0) throw.
    ''' </summary>
    Public Shared Function check_licenza(id_strumento As String, seriale As String) As Boolean
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As New DataSet
        Dim licenza As Boolean = True
        ds = ws.Check_licenza(My.Settings.user_id.ToString, My.Settings.password.ToString, id_strumento, seriale, CpuId(), get_local_ip(), get_Namepc_ip())
        ws.Close()
        Dim dt As New DataTable
        dt = ds.Tables(0)
        If dt.Rows(0)("licenziato") = True And seriale <> "" Then
            licenza = True
        Else
            licenza = False
        End If
        Return licenza
    End Function


    ''' <summary>
    ''' Joins the ProcessorId of every processor WMI reports, separated by ', ', and Substring(2)
    ''' cuts the leading separator, so two processors A and B give 'A, B'. It needs the Windows WMI
    ''' service and late binding on the COM objects.
    ''' </summary>
    Public Shared Function CpuId() As String
        Dim computerName = "."
        Dim wmi = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & computerName & "\root\cimv2")
        Dim cpus = wmi.ExecQuery("Select * from Win32_Processor")
        Dim cpuInfo As String = ""
        For Each cpu In cpus
            cpuInfo = cpuInfo & ", " & cpu.ProcessorId
        Next
        If (cpuInfo.Length > 0) Then
            cpuInfo = cpuInfo.Substring(2)
        End If

        Return cpuInfo
    End Function
    ''' <summary>
    ''' Returns the first address the resolver lists for the host's own name. With several adapters,
    ''' which address comes first is up to the resolver.
    ''' </summary>
    Public Shared Function get_local_ip() As String
        Dim IPHostInfo As Net.IPHostEntry
        Dim localIP As String

        IPHostInfo = Net.Dns.GetHostByName(Net.Dns.GetHostName())
        localIP = IPHostInfo.AddressList.GetValue(0).ToString()
        Return localIP
    End Function
    Public Shared Function get_Namepc_ip() As String

        Return Net.Dns.GetHostName() 'For computer name
    End Function
    ''' <summary>
    ''' Resets the adapter with ATZ and, only for a 12-character number, writes it with AT@3
    ''' followed by another ATZ. No reply is read and scrittura_nuemeroseriale is never set, so the
    ''' result is False in every case. A port that does not open raises to the caller.
    ''' </summary>
    Public Shared Function numeroseriale_Scrivi(numeroseriale As String) As Boolean

        Dim seriale As New SerialPort
        Dim scrittura_nuemeroseriale As Boolean = False

        seriale.PortName = My.Settings.seriale_porta
        seriale.BaudRate = My.Settings.seriale_velocita
        seriale.Open()
        seriale.WriteLine("ATZ" & vbCrLf)
        If Len(numeroseriale) = 12 Then
            seriale.WriteLine("AT@3 " & numeroseriale & " " & vbCrLf)
            seriale.WriteLine("ATZ" & vbCrLf)
        End If

        seriale.Close()
        seriale.Dispose()
        Return scrittura_nuemeroseriale
    End Function
    ''' <summary>
    ''' For each matching row that has a non-empty codice_seriale and controlla_licenza set, writes
    ''' the instrument's configured serial number to the adapter.
    ''' </summary>
    Public Shared Function scrivi_serialevuoto(id_strumento As String, dt As DataTable)
        dt.DefaultView.RowFilter = "id_strumento=" & id_strumento

        For Each row As DataRow In dt.DefaultView.ToTable.Rows
            If row("codice_seriale").ToString <> "" And row("controlla_licenza") = True Then numeroseriale_Scrivi(row("codice_seriale"))
            If row("scrivi_seriale") = True Then
            End If

        Next

    End Function
    ''' <summary>
    ''' Resets the adapter with ATZ, waits 300 ms, then asks with AT@2 through sendObdRequest, which
    ''' first discards the ATZ output and reads until the '&gt;' prompt. The echo, the prompt, CRs
    ''' and an 'ATZ?' are stripped from the answer.
    ''' </summary>
    Public Shared Function get_numeroseriale() As String
        Dim seriale As New SerialPort
        Dim thisnumberserial As String = ""
        seriale.PortName = My.Settings.seriale_porta
        seriale.BaudRate = My.Settings.seriale_velocita
        seriale.ReadBufferSize = 2000
        seriale.ReadTimeout = -1
        seriale.Open()
        seriale.WriteLine("ATZ" & vbCrLf)
        Thread.Sleep(300)
        thisnumberserial = sendObdRequest("AT@2", seriale, True, 300, 0).ToString.Replace("AT@2", "").ToString.Replace(">", "").Replace(vbCr, String.Empty).Replace(vbCrLf, String.Empty).Replace("ATZ?", "")
        seriale.Close()
        seriale.Dispose()
        Return thisnumberserial.ToString
    End Function
    ''' <summary>
    ''' Prints whatever the port has received. If attached as a DataReceived handler, it runs on the
    ''' port's worker thread and must not touch controls. Its ReadExisting also takes the bytes away
    ''' from any other reader of the same port.
    ''' </summary>
    Public Shared Sub DataReceivedHandler(ByVal sender As Object, _
                            ByVal e As SerialDataReceivedEventArgs)
        Dim sp As SerialPort = DirectCast(sender, SerialPort)
        Dim indata As String = sp.ReadExisting()
        Console.Write(indata)
    End Sub
    ''' <summary>
    ''' Busy-waits on a Stopwatch instead of sleeping. This gives finer timing than Thread.Sleep,
    ''' but keeps a core busy and leaves the calling thread unresponsive, which is the UI thread
    ''' when reached from a click. An interval of 0 or less returns at once.
    ''' </summary>
    Public Shared Sub wait(ByVal interval As Integer)
        Dim sw As New Stopwatch
        sw.Start()
        Do While sw.ElapsedMilliseconds < interval
        Loop
        sw.Stop()
    End Sub
    ''' <summary>
    ''' Sends req and, when lettura is set, reads until the '&gt;' prompt appears, returning
    ''' everything read, echo and prompt included; with lettura False, an empty string is returned.
    ''' With timeout_char above 0, each character is sent after a busy wait of that many ms, and no
    ''' further wait follows. Otherwise the whole line is sent and timeout ms are waited before
    ''' reading. Both values are strings converted on use, so '0' selects line mode. Example: '010C'
    ''' with timeout_char '10' spends 40 ms before CR LF.
    ''' </summary>
    Public Shared Function sendObdRequest(ByVal req As String, ByVal port As SerialPort, ByVal lettura As Boolean, _
                                          ByVal timeout As String, ByVal timeout_char As String) As String

        Dim buf() As Byte = New Byte(1024) {}
        Dim toread As Integer
        Dim result As String = ""

        If Not port.IsOpen Then
            port.Open()
        End If
        'Really want to make sure did not pick up anything from connecting
        'to the car's ecu.
        port.DiscardInBuffer()
        port.DiscardOutBuffer()

        If timeout_char > 0 Then 'vuol dire CHE DEVO MANDARE CARATTERI SINGOLI
            Dim arr_char() As Char = req.ToString.Trim.ToCharArray
            For i = 0 To arr_char.Count - 1
                wait(timeout_char)
                ' Trim on a single character turns a space into an empty string, so spaces inside
                ' req are not sent in character mode.
                port.Write(arr_char(i).ToString.Trim)
            Next


            port.Write(vbCrLf)
        Else
            port.Write(req & vbCrLf)
            wait(timeout)
        End If

        Dim waitingForResponse As Boolean = lettura
        ' There is no overall limit: the loop ends when '>' arrives or the port fails. Each Read
        ' blocks up to port.ReadTimeout. With ReadTimeout -1 a silent adapter blocks the call
        ' forever; with a finite value the loop keeps retrying.
        Do While waitingForResponse


            Try
                toread = port.Read(buf, 0, 1024)
                result = result & System.Text.Encoding.Default.GetString(buf, 0, toread)

                ' The prompt test runs on the accumulated text, so a prompt that arrives in a
                ' later read than the reply is still found. Anything after the '>' in the same
                ' read stays in the result.
                If result.Contains(">") Then
                    waitingForResponse = False
                End If

            Catch ex As Exception

                ' A read timeout leaves the answer as it is and reads again; any other port
                ' error ends the wait.
                If Not TypeOf ex Is TimeoutException Then waitingForResponse = False

                toread = 0
            End Try
        Loop



        Return result
    End Function
    ''' <summary>
    ''' True when purchase checks are off. Otherwise the acquistata flag of the base function's row
    ''' decides, and an id with no row gives False.
    ''' </summary>
    Public Shared Function check_acqusitataonly(id_funzionebase) As Boolean
        Dim acquisto As Boolean = False
        If disattiva_checkacquisto = False Then
            Dim dt As New DataTable
            ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "id=" & id_funzionebase
            dt = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable
            For Each row As DataRow In dt.Rows
                If row("acquistata") = False Then
                    acquisto = False
                Else
                    acquisto = True
                End If
            Next
        Else
            acquisto = True
        End If
        Return acquisto
    End Function
    ''' <summary>
    ''' Recovers the base function id from the name that controlla_funzioneacquisto gave the
    ''' purchase button. It maps that id to a function id and opens the function's purchase page in
    ''' the default browser.
    ''' </summary>
    Public Shared Sub bt_acquista_click(sender As Object, e As EventArgs)
        Dim bt_sender As New Button
        bt_sender = CType(sender, Button)
        Dim id_funzione As String
        id_funzione = get_funzionefromfunzionebase(bt_sender.Name.Replace("bt_acquista_", ""), ds_configurazione.Tables("rel_funzione_funzionebase"))
        Dim indirizzo As String = "http://www.vendor-portal.example/riservato/dettaglio_funzione.aspx?id=" & id_funzione
        Try
            System.Diagnostics.Process.Start(indirizzo)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono on Linux finds xdg-open for a web address but then gives up ("Cannot find the
            ' specified file"), so the desktop's opener is called directly.
            System.Diagnostics.Process.Start("xdg-open", indirizzo)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a styled button named tx_id to the flow panel, which positions it, and wires it to
    ''' button_Funzione_Click. The name must be the base function id, because that handler filters
    ''' funzione_base by it.
    ''' </summary>
    Public Shared Function AddNewButton(ByVal label As String, ByVal tx_id As String, ByRef panel As FlowLayoutPanel, location As Point) As Button

        Dim NewButton = New Button()
        NewButton.BackColor = System.Drawing.Color.FromArgb(159, 202, 197)
        NewButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(159, 202, 197)
        NewButton.FlatAppearance.BorderSize = 0
        NewButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(118, 201, 161)
        NewButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(118, 201, 161)
        NewButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        NewButton.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0)
        NewButton.ForeColor = System.Drawing.Color.White
        NewButton.Name = tx_id
        NewButton.Size = New System.Drawing.Size(141, 38)
        NewButton.TabIndex = 0
        NewButton.Text = label
        NewButton.UseVisualStyleBackColor = False
        NewButton.AutoSize = True
        AddHandler NewButton.Click, AddressOf button_Funzione_Click
        panel.Controls.Add(NewButton)


    End Function
    ''' <summary>
    ''' Runs the function tied to the clicked button on the current page. The command table of the
    ''' function selected for debugging (debug_id_funzione) is added first. Then, for each page row
    ''' whose funzione_base equals the button name, a fresh command table is built and sent at once;
    ''' on the Vales page it is built through get_costruiscicomandiVales. A send error does not stop
    ''' the loop over page rows.
    ''' </summary>
    Public Shared Sub button_Funzione_Click(sender As Object, e As EventArgs)
        Dim bt_sender As Button
        Dim dt_comandi_risposta As New DataTable
        Dim ds_comandi As New DataSet
        bt_sender = CType(sender, Button)
        Dim row_comando As DataRow
        Dim messaggio_errore As String
        'prelevo l'id della funzione  in base alla struttura del db
        Dim tabella_current_pagina As String
        Select Case pagina_current
            Case tipo_pagina.PAGINA_CONFIGURAZIONI
                tabella_current_pagina = "funzioni_configurazioni"
            Case tipo_pagina.PAGINA_VALES
                tabella_current_pagina = "funzioni_vales"
            Case tipo_pagina.PAGINA_SIMULA
                tabella_current_pagina = "funzioni_simulazione"
            Case tipo_pagina.PAGINA_ATTUATORI
                tabella_current_pagina = "funzioni_attuatori"
            Case tipo_pagina.PAGINA_ERRORI
                tabella_current_pagina = "funzioni_errori"
        End Select
        ds_configurazione.Tables(tabella_current_pagina).DefaultView.RowFilter = "funzione=" & debug_id_funzione
        For Each r_configurazione As DataRow In ds_configurazione.Tables(tabella_current_pagina).DefaultView.ToTable.Rows
            ' prelevo i comandi per la funzione in sessione
            ds_comandi.Tables.Add(get_costruiscicomandi(r_configurazione("funzione").ToString, ds_configurazione))
        Next
        Dim dt_pagina As DataTable

        dt_pagina = ds_configurazione.Tables(tabella_current_pagina)
        ' The button name goes into the filter unquoted, so it must be numeric; otherwise the
        ' filter reads it as a column name and throws.
        dt_pagina.DefaultView.RowFilter = "funzione_base=" & bt_sender.Name
        disattiva_background(MainForm.timer_background, Nothing)

        For Each r As DataRow In dt_pagina.DefaultView.ToTable.Rows
            If pagina_current = tipo_pagina.PAGINA_VALES Then
                ds_comandi.Tables.Add(get_costruiscicomandiVales(r("funzione"), ds_configurazione, r("vales_coppia"), r("vales_posizione")))
            Else
                ds_comandi.Tables.Add(get_costruiscicomandi(r("funzione"), ds_configurazione))
            End If

            Try
                'invio tutti i commandi del DS
                messaggio_errore = r("funzione") 'assegno l'id_funzione al messaggio in questione
                'invio comandi e salvo le risposte dentro il datatable
                dt_comandi_risposta = invia_comandi(MainForm.SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
                row_comando = dt_comandi_risposta.AsEnumerable.Last
            Catch ex As Exception
                messaggio_errore = ex.Message
            End Try


        Next
        ' With repeated commands loaded, the reading timer starts, and the background timer
        ' stopped above stays off. Otherwise attiva_background restarts the background timer and
        ' stops the reading one.
        If dt_ripetitivi.Rows.Count > 0 Then

            'se entro qua l'utente non sta visualizzando l'errore
            'quindi aggiorno i valori ben si

            MainForm.timer_letturaparametri.Start()
        Else
            attiva_background(timeout_background, MainForm.timer_background, MainForm.timer_letturaparametri)
        End If
    End Sub
    ''' <summary>
    ''' Styled like AddNewButton, but without AutoSize and wired to bt_strumentoselezionato, which
    ''' reads the name as an instrument id.
    ''' </summary>
    Public Shared Function AddNewButton_strumento(ByVal label As String, ByVal tx_id As String, ByRef panel As FlowLayoutPanel, location As Point) As Button

        Dim NewButton = New Button()
        NewButton.BackColor = System.Drawing.Color.FromArgb(159, 202, 197)
        NewButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(159, 202, 197)
        NewButton.FlatAppearance.BorderSize = 0
        NewButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(118, 201, 161)
        NewButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(118, 201, 161)
        NewButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        NewButton.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0)
        NewButton.ForeColor = System.Drawing.Color.White
        NewButton.Name = tx_id
        NewButton.Size = New System.Drawing.Size(141, 38)
        NewButton.TabIndex = 0
        NewButton.Text = label
        NewButton.UseVisualStyleBackColor = False
        AddHandler NewButton.Click, AddressOf bt_strumentoselezionato
        panel.Controls.Add(NewButton)


    End Function
    ''' <summary>
    ''' Adds an on/off button named by the base function id and wires it to
    ''' button_FunzioneONOFF_Click. controlla_funzioneacquisto then hides it behind a purchase
    ''' button if the function was not bought. tx_id must convert to Integer, because
    ''' controlla_funzioneacquisto takes the id as one. The second Font assignment replaces the
    ''' first.
    ''' </summary>
    Public Shared Function AddNewButtonOnOff(label As String, tx_id As String, regolazione As Boolean, ByRef panel As Panel, location As Point) As TextBox
        Dim newbutton = New Button()

        newbutton.BackColor = System.Drawing.Color.FromArgb(159, 202, 197)
        newbutton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(159, 202, 197)
        newbutton.FlatAppearance.BorderSize = 0
        newbutton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(118, 201, 161)
        newbutton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(118, 201, 161)
        newbutton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        newbutton.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0)
        newbutton.ForeColor = System.Drawing.Color.White
        newbutton.Size = New System.Drawing.Size(141, 38)
        newbutton.Text = label
        newbutton.Name = tx_id
        newbutton.Width = 200
        newbutton.Font = New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold)
        AddHandler newbutton.Click, AddressOf button_FunzioneONOFF_Click
        panel.Controls.Add(newbutton)
        controlla_funzioneacquisto(newbutton, tx_id, panel)
    End Function
    ''' <summary>
    ''' attivaregolazione names its +/- buttons 'btadd_' and 'btremove_' plus the base id. Stripping
    ''' the prefix and mapping the id to a function id selects the repeated commands to step in
    ''' dt_ripetitivi.
    ''' </summary>
    Public Shared Sub button_addONOFF_Click(sender As Object, e As EventArgs)
        Dim bt_sender As Button
        bt_sender = CType(sender, Button)
        simulazione_addvalorebyte(dt_ripetitivi, get_funzionefromfunzionebase(bt_sender.Name.ToString.Replace("btadd_", ""), ds_configurazione.Tables("rel_funzione_funzionebase")))

        Scrivi_log(Current_log, get_nomefunzione(bt_sender.Name.ToString.Replace("btadd_", "")) & "ADD  ---------------------------------", "SIMULAZIONE - ATTIVATO PULSANTE")
    End Sub
    Public Shared Sub button_removeONOFF_Click(sender As Object, e As EventArgs)
        Dim bt_sender As Button
        bt_sender = CType(sender, Button)
        simulazione_removevalorebyte(dt_ripetitivi, get_funzionefromfunzionebase(bt_sender.Name.ToString.Replace("btremove_", ""), ds_configurazione.Tables("rel_funzione_funzionebase")))
        Scrivi_log(Current_log, get_nomefunzione(bt_sender.Name.ToString.Replace("btremove_", "")) & "REMOVE  ---------------------------------", "SIMULAZIONE - DISATTIVA PULSANTE")
    End Sub
    ''' <summary>
    ''' Steps the regulated bytes of each repeated command of a function by regolazione_step,
    ''' through regole.ValoreHexAdd. byte_regolazione lists entries separated by ';'. In byte mode,
    ''' an entry p reads hex characters 2p and 2p+1, and an entry 'p+q' reads bytes p and q together
    ''' as one value. The new value overwrites the command text from character 2p for its own
    ''' length. Example: command '2F0103' with entry '2' reads '03', and the stepped value is
    ''' written over characters 4 and 5. The changed command is written back to dt_ripetitivi
    ''' through Rows.Find.
    ''' </summary>
    Public Shared Sub simulazione_addvalorebyte(ByRef dt_ripetitivi As DataTable, id_funzione As String)
        Dim dt_ripetitivi_regolatori As DataView
        ' The filter stays on dt_ripetitivi's DefaultView after the call. The loop walks a ToTable
        ' copy, so writing back to dt_ripetitivi through Find does not disturb the enumeration.
        dt_ripetitivi.DefaultView.RowFilter = "regolazione=1 and funzione=" & id_funzione
        dt_ripetitivi_regolatori = dt_ripetitivi.DefaultView
        Dim valore_byte_current, valore_byte_posizione, valore_byte_new, comando_byte As String

        For Each row As DataRow In dt_ripetitivi_regolatori.ToTable.Rows
            comando_byte = row("comando").ToString
            valore_byte_current = row("byte_regolazione").ToString

            'splitto il campo per controllare se
            Dim posizioni As String() = valore_byte_current.Split(";")
            If row("regolazione_char") = False Then
                For i = 0 To posizioni.Count - 1
                    If InStr(posizioni(i), "+") <> 0 Then
                        Dim posizione() As String = posizioni(i).Split("+")
                        'in valore_byte_posizine ho la reale composizisone della stringa di ric
                        valore_byte_posizione = componi_string(comando_byte.Replace(" ", ""), posizione, 0, row("regolazione_char"))
                        valore_byte_new = regole.ValoreHexAdd(valore_byte_posizione, row("regolazione_step"))
                        comando_byte = comando_byte.Remove(posizione(0) * 2, valore_byte_new.Length).Insert(posizione(0) * 2, valore_byte_new)
                    Else

                        valore_byte_posizione = componi_string(comando_byte.Replace(" ", ""), posizioni(i), 0, row("regolazione_char"))
                        valore_byte_new = regole.ValoreHexAdd(valore_byte_posizione, row("regolazione_step"))
                        comando_byte = comando_byte.Remove(posizioni(i) * 2, valore_byte_new.Length).Insert(posizioni(i) * 2, valore_byte_new)
                    End If

                    ' Find uses the (comando_id, funzione) primary key set by get_comandiripetitivi.
                    ' On a table without that key, or with no matching row, this line throws.
                    ' comando_byte carries over between positions, so each later entry adjusts the
                    ' already changed command.
                    dt_ripetitivi.Rows.Find(New Object() {row("comando_id"), row("funzione")})("comando") = comando_byte

                    dt_ripetitivi.AcceptChanges()
                Next
            Else
                valore_byte_posizione = componi_string(comando_byte.Replace(" ", ""), posizioni, 0, row("regolazione_char"))
                valore_byte_new = regole.ValoreHexAdd(valore_byte_posizione, row("regolazione_step"))
                ' Character mode reads every listed position as a single character, but rewrites
                ' only two characters, at the first position.
                comando_byte = comando_byte.Remove(posizioni(0), 2).Insert(posizioni(0), valore_byte_new)
                dt_ripetitivi.Rows.Find(New Object() {row("comando_id"), row("funzione")})("comando") = comando_byte

                dt_ripetitivi.AcceptChanges()


            End If
        Next
        dt_ripetitivi.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Mirror of simulazione_addvalorebyte that prefixes the step with '-' before passing it to
    ''' regole.ValoreHexAdd. The positions, the write-back and the (comando_id, funzione) key
    ''' requirement are the same.
    ''' </summary>
    Public Shared Sub simulazione_removevalorebyte(ByRef dt_ripetitivi As DataTable, id_funzione As String)
        Dim dt_ripetitivi_regolatori As DataView
        dt_ripetitivi.DefaultView.RowFilter = "regolazione=1 and funzione=" & id_funzione
        dt_ripetitivi_regolatori = dt_ripetitivi.DefaultView
        Dim valore_byte_current As String
        Dim valore_byte_posizione As String
        Dim valore_byte_new As String
        Dim comando_byte As String

        For Each row As DataRow In dt_ripetitivi_regolatori.ToTable.Rows
            comando_byte = row("comando").ToString
            valore_byte_current = row("byte_regolazione").ToString

            'splitto il campo per controllare se
            Dim posizioni As String() = valore_byte_current.Split(";")
            If row("regolazione_char") = False Then
                For i = 0 To posizioni.Count - 1

                    If InStr(posizioni(i), "+") <> 0 Then
                        Dim posizione() As String = posizioni(i).Split("+")
                        'in valore_byte_posizine ho la reale composizisone della stringa di ric
                        valore_byte_posizione = componi_string(comando_byte.Replace(" ", ""), posizione, 0, row("regolazione_char"))

                        valore_byte_new = regole.ValoreHexAdd(valore_byte_posizione, "-" & row("regolazione_step"))

                        comando_byte = comando_byte.Remove(posizione(0) * 2, valore_byte_new.Length).Insert(posizione(0) * 2, valore_byte_new)
                    Else
                        valore_byte_posizione = componi_string(comando_byte.Replace(" ", ""), posizioni(i), 0, row("regolazione_char"))
                        valore_byte_new = regole.ValoreHexAdd(valore_byte_posizione, "-" & row("regolazione_step"))
                        comando_byte = comando_byte.Remove(posizioni(i) * 2, valore_byte_new.Length).Insert(posizioni(i) * 2, valore_byte_new)
                    End If


                    dt_ripetitivi.Rows.Find(New Object() {row("comando_id"), row("funzione")})("comando") = comando_byte

                    dt_ripetitivi.AcceptChanges()
                Next
            Else
                valore_byte_posizione = componi_string(comando_byte.Replace(" ", ""), posizioni, 0, row("regolazione_char"))

                valore_byte_new = regole.ValoreHexAdd(valore_byte_posizione, "-" & row("regolazione_step"))

                comando_byte = comando_byte.Remove(posizioni(0), 2).Insert(posizioni(0), valore_byte_new)
                dt_ripetitivi.Rows.Find(New Object() {row("comando_id"), row("funzione")})("comando") = comando_byte

                dt_ripetitivi.AcceptChanges()


            End If
        Next
        dt_ripetitivi.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Toggles a function identified by its base id, which is the button name. funzioniattive must
    ''' be updated before esegui_funzione_buttononoff runs, because get_comandiripetitivi reads it to
    ''' choose between the real and the simulated command.
    ''' </summary>
    Public Shared Sub button_FunzioneONOFF_Click(sender As Object, e As EventArgs)
        Dim bt_sender As Button
        bt_sender = CType(sender, Button)
        Dim id_funzione As String = get_funzionefromfunzionebase(bt_sender.Name, ds_configurazione.Tables("rel_funzione_funzionebase"))
        If check_funzioneattiva(bt_sender.Name) Then
            disattivaregolazione(bt_sender, True)
            disattiva_pulsante(bt_sender)
            disattivafunzioneattiva(bt_sender.Name)

        Else
            aggiungifunzioneattiva(bt_sender.Name)
            attivaregolazione(bt_sender, True)
            attiva_pulsante(bt_sender)
        End If
        esegui_funzione_buttononoff(bt_sender.Name.ToString)

    End Sub
    ''' <summary>
    ''' Stops the background timer, copies the debug setting into attiva_debug and points
    ''' debug_id_funzione at the function for this base id. It then builds that function's command
    ''' tables from the current page's table and sends the last one once. Its repeated commands are
    ''' merged into dt_ripetitivi, leaving other active functions' rows in place. A function just
    ''' turned off is rebuilt with its real comando. When dt_ripetitivi carries the (comando_id,
    ''' funzione) key, the merge overwrites that function's simulated rows rather than removing
    ''' them.
    ''' </summary>
    Public Shared Sub esegui_funzione_buttononoff(ByVal id_funzione As String)
        Dim dt_comandi_risposta As New DataTable
        Dim ds_comandi As New DataSet
        Dim tabella_current_pagina As String = ""
        Dim messaggio_errore As String
        disattiva_background(MainForm.timer_background, Nothing)
        'in STATO_SIMULAZIONE tengo se ho disattivato la funzione quindi false
        If My.Settings.attiva_debug = True Then
            attiva_debug = True
        Else
            attiva_debug = False
        End If
        debug_id_funzione = get_funzionefromfunzionebase(id_funzione, ds_configurazione.Tables("rel_funzione_funzionebase"))
        'prelevo l'id della funzione  in base alla struttura del db
        Select Case pagina_current
            Case tipo_pagina.PAGINA_CONFIGURAZIONI
                tabella_current_pagina = "funzioni_configurazioni"
            Case tipo_pagina.PAGINA_VALES
                tabella_current_pagina = "funzioni_vales"
            Case tipo_pagina.PAGINA_SIMULA
                tabella_current_pagina = "funzioni_simulazione"
            Case tipo_pagina.PAGINA_ATTUATORI
                tabella_current_pagina = "funzioni_attuatori"
        End Select
        ds_configurazione.Tables(tabella_current_pagina).DefaultView.RowFilter = "funzione=" & debug_id_funzione

        For Each r_configurazione As DataRow In ds_configurazione.Tables(tabella_current_pagina).DefaultView.ToTable.Rows
            ' prelevo i comandi per la funzione in sessione
            ds_comandi.Tables.Add(get_costruiscicomandi(r_configurazione("funzione").ToString, ds_configurazione))
        Next
        ' id_funzione is the base id taken from the button name; only an empty id skips the send.
        If id_funzione <> "" Then

            Try
                'invio tutti i commandi del DS
                messaggio_errore = debug_id_funzione 'assegno l'id_funzione al messaggio in questione
                'invio comandi e salvo le risposte dentro il datatable
                dt_comandi_risposta = invia_comandi(MainForm.SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
            Catch ex As Exception
                messaggio_errore = ex.Message
            End Try
        End If


        ' At least one command table must have been built for the current page, because Tables(0)
        ' here is outside the Try and throws on an empty DataSet.
        ds_comandi.Tables(0).AcceptChanges()
        'inietto tutti i comandi quindi
        dt_ripetitivi.Merge(get_comandiripetitivi(ds_comandi), False)
        dt_ripetitivi.AcceptChanges()
        ' Stop followed by Start restarts the reading timer's interval from zero, so the next read
        ' comes a full interval after this change.
        If dt_ripetitivi.Rows.Count > 0 Then
            MainForm.timer_letturaparametri.Stop()
            MainForm.timer_letturaparametri.Start()
        Else
            attiva_background(timeout_background, MainForm.timer_background, MainForm.timer_letturaparametri)
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds dt_ripetitivi from scratch from all functions in funzioniattive. Reset clears rows,
    ''' columns and constraints, so the table takes the schema of get_comandiripetitivi's result
    ''' through Merge.
    ''' </summary>
    Public Shared Sub esegui_funzione_parametri(ByVal id_funzione As String)
        Dim ds_comandi As New DataSet
        disattiva_background(MainForm.timer_background, Nothing)
        'in STATO_SIMULAZIONE tengo se ho disattivato la funzione quindi false
        If My.Settings.attiva_debug = True Then
            attiva_debug = True
        Else
            attiva_debug = False
        End If


        ' Only funzioni_parametri is consulted here, whatever page is current. Each active base id
        ' is mapped to its function id before filtering.
        For i = 0 To funzioniattive.Count - 1
            ds_configurazione.Tables("funzioni_parametri").DefaultView.RowFilter = "funzione=" & get_funzionefromfunzionebase(funzioniattive(i).ToString, ds_configurazione.Tables("rel_funzione_funzionebase"))


            For Each r_configurazione As DataRow In ds_configurazione.Tables("funzioni_parametri").DefaultView.ToTable.Rows
                ' prelevo i comandi per la funzione in sessione
                ds_comandi.Tables.Add(get_costruiscicomandi(r_configurazione("funzione").ToString, ds_configurazione))
            Next

        Next

        dt_ripetitivi.Reset()
        dt_ripetitivi.Merge(get_comandiripetitivi(ds_comandi), False)
        dt_ripetitivi.AcceptChanges()
        If dt_ripetitivi.Rows.Count > 0 Then
            MainForm.timer_letturaparametri.Stop()
            MainForm.timer_letturaparametri.Start()
        Else
            ' No timer is passed to be stopped here, so the reading timer is left as it was.
            attiva_background(timeout_background, MainForm.timer_background, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Loads into dt_ripetitivi the repeated commands of the simulation-page function for this base
    ''' id, without sending anything now. The background timer stays stopped even when there is
    ''' nothing to repeat.
    ''' </summary>
    Public Shared Sub esegui_funzione(ByVal id_funzione As String)
        Dim ds_comandi_controesegui As New DataSet

        disattiva_background(MainForm.timer_background, Nothing)
        'in STATO_SIMULAZIONE tengo se ho disattivato la funzione quindi false

        If My.Settings.attiva_debug = True Then
            attiva_debug = True
        Else
            attiva_debug = False
        End If


        debug_id_funzione = get_funzionefromfunzionebase(id_funzione, ds_configurazione.Tables("rel_funzione_funzionebase"))
        ds_comandi_controesegui.Tables.Clear()
        ds_configurazione.Tables("funzioni_simulazione").DefaultView.RowFilter = "funzione=" & debug_id_funzione
        For Each r As DataRow In ds_configurazione.Tables("funzioni_simulazione").DefaultView.ToTable.Rows
            ds_comandi_controesegui.Tables.Add(get_costruiscicomandi(r("funzione").ToString, ds_configurazione))
        Next


        ' dt_ripetitivi is pointed at a new table rather than cleared, so any object still holding
        ' the previous table, such as a bound grid, keeps the old rows.
        dt_ripetitivi = get_comandiripetitivi(ds_comandi_controesegui)


        If dt_ripetitivi.Rows.Count > 0 Then
            MainForm.timer_letturaparametri.Stop()
            MainForm.timer_letturaparametri.Start()
        End If

    End Sub
    ''' <summary>
    ''' Resets the colour of each active function's control, found anywhere in the form by name.
    ''' funzioniattive itself is not changed.
    ''' </summary>
    Public Shared Sub disattiva_pulsantiattivi(ByRef form As Form)
        Dim bt_find As New Button
        For i = 0 To funzioniattive.Count - 1
            bt_find = form.Controls.Find(funzioniattive(i), True).FirstOrDefault
            If Not IsNothing(bt_find) Then
                bt_find.BackColor = Color.Transparent
            End If
        Next
    End Sub
    Public Shared Sub disattiva_pulsante(ByRef bt As Button)
        If Not IsNothing(bt) Then
            bt.BackColor = Color.Transparent
        End If

    End Sub
    ''' <summary>
    ''' Green marks an active function's button and Transparent an inactive one;
    ''' disattiva_pulsantiattivi resets to the same Transparent.
    ''' </summary>
    Public Shared Sub attiva_pulsante(ByRef bt As Button)

        If Not IsNothing(bt) Then
            bt.BackColor = Color.Green
        End If

    End Sub
    ''' <summary>
    ''' Adds id only when it is absent, so this method never puts a duplicate into funzioniattive,
    ''' and one disattivafunzioneattiva call then removes the function entirely.
    ''' </summary>
    Public Shared Sub aggiungifunzioneattiva(ByVal id As String)
        If funzioniattive.IndexOf(id) = -1 Then
            funzioniattive.Add(id)
        End If

    End Sub
    ''' <summary>
    ''' Removes only the first occurrence of id; an id that is not in the list is ignored.
    ''' </summary>
    Public Shared Sub disattivafunzioneattiva(ByVal id As String)
        If funzioniattive.IndexOf(id) > -1 Then
            funzioniattive.RemoveAt(funzioniattive.IndexOf(id))
        End If

    End Sub
    ''' <summary>
    ''' True when the table has at least one row of the function that is both repeated (is_ripeti)
    ''' and regulated (regolazione). The filter stays on the passed table's DefaultView. Callers
    ''' pass ds_configurazione's funzioni_comandi, whose view get_costruiscicomandi also refilters
    ''' before use.
    ''' </summary>
    Public Shared Function checkfunzione_regolatore(ByVal id As String, ByVal dt_comandi As DataTable) As Boolean
        Dim esito As Boolean = False
        dt_comandi.DefaultView.RowFilter = "funzione=" & id & "and is_ripeti=1 and regolazione=1"
        If dt_comandi.DefaultView.ToTable.Rows.Count > 0 Then
            esito = True
        End If
        Return esito

    End Function
    ''' <summary>
    ''' For a function with regulated repeated commands, adds + and - buttons and a value box to the
    ''' sender's panel. They are named 'btadd_', 'btremove_' and 'txtreg_' plus the base id, so the
    ''' click handlers and disattivaregolazione can find them by name. The sender's parent must be a
    ''' FlowLayoutPanel or the conversion throws, and inside it the flow layout overrides the
    ''' Locations computed here.
    ''' </summary>
    Public Shared Sub attivaregolazione(sender As Object, ByVal regolazione As Boolean)
        Dim newbuttonadd As New Button
        Dim bt_sender As Button
        Dim newbuttonremove As New Button
        bt_sender = CType(sender, Button)
        'SE è un potenziamtoreì
        Dim panel_funzionebase As FlowLayoutPanel = bt_sender.Parent
        Dim nomefunzione As String = bt_sender.Name
        Dim newtextbox_parametro As New TextBox
        If regolazione And checkfunzione_regolatore(get_funzionefromfunzionebase(nomefunzione, ds_configurazione.Tables("rel_funzione_funzionebase")), ds_configurazione.Tables("funzioni_comandi")) Then


            newbuttonadd.Font = New System.Drawing.Font("Segoe Condensed", 14.26415!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0)
            newbuttonadd.Location = New System.Drawing.Point(bt_sender.Left + bt_sender.Width, bt_sender.Top)
            newbuttonadd.Name = "btadd_" & nomefunzione
            newbuttonadd.Size = New System.Drawing.Size(44, 32)
            newbuttonadd.Text = "+"
            newbuttonadd.UseVisualStyleBackColor = True
            AddHandler newbuttonadd.Click, AddressOf button_addONOFF_Click

            newbuttonremove.Font = New System.Drawing.Font("Segoe Condensed", 14.26415!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0)
            newbuttonremove.Location = New System.Drawing.Point(bt_sender.Left + bt_sender.Width, newbuttonadd.Top + 30)
            newbuttonremove.Name = "btremove_" & nomefunzione
            newbuttonremove.Size = New System.Drawing.Size(44, 32)
            newbuttonremove.Text = "-"
            newbuttonremove.UseVisualStyleBackColor = True
            AddHandler newbuttonremove.Click, AddressOf button_removeONOFF_Click

            newtextbox_parametro.Font = New System.Drawing.Font("Segoe UI", 28.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0)
            newtextbox_parametro.Location = New System.Drawing.Point(newbuttonadd.Location.X + newbuttonadd.Width, newbuttonadd.Top)
            newtextbox_parametro.Name = "txtreg_" & nomefunzione
            newtextbox_parametro.Size = New System.Drawing.Size(186, 62)

            panel_funzionebase.Controls.Add(newbuttonadd)
            panel_funzionebase.Controls.Add(newbuttonremove)
            panel_funzionebase.Controls.Add(newtextbox_parametro)
        End If

    End Sub
    ''' <summary>
    ''' Finds the three regulation controls by name anywhere on MainForm and removes them from the
    ''' sender's panel; a control that is not found comes back as Nothing. Removed controls are not
    ''' disposed.
    ''' </summary>
    Public Shared Sub disattivaregolazione(ByVal sender As Object, ByVal regolazione As Boolean)
        Dim newbuttonadd As New Button
        Dim bt_sender As Button
        Dim newbuttonremove As New Button
        Dim nomefunzione As String
        bt_sender = CType(sender, Button)
        nomefunzione = bt_sender.Name
        Dim newtextbox_parametro As New TextBox

        If regolazione And checkfunzione_regolatore(get_funzionefromfunzionebase(nomefunzione, ds_configurazione.Tables("rel_funzione_funzionebase")), ds_configurazione.Tables("funzioni_comandi")) Then
            newbuttonadd = MainForm.Controls.Find("btadd_" & nomefunzione, True).FirstOrDefault
            newbuttonremove = MainForm.Controls.Find("btremove_" & nomefunzione, True).FirstOrDefault
            newtextbox_parametro = MainForm.Controls.Find("txtreg_" & nomefunzione, True).FirstOrDefault
            ' attivaregolazione added them to the button's own panel.
            bt_sender.Parent.Controls.Remove(newbuttonadd)
            bt_sender.Parent.Controls.Remove(newbuttonremove)
            bt_sender.Parent.Controls.Remove(newtextbox_parametro)
        End If

    End Sub
    ''' <summary>
    ''' Adds a 350-pixel text box named tx_id and a label named 'lb_' plus tx_id to the flow panel.
    ''' In debug mode, the box gets red hover text and a double-click that selects its function for
    ''' debugging. tx_id must convert to an Integer base id, as controlla_funzioneacquisto requires.
    ''' </summary>
    Public Shared Function AddNewTextBox(ByVal label As String, ByVal tx_id As String, ByRef panel As FlowLayoutPanel, location As Point) As TextBox
        Dim newtext_parametro = New TextBox
        Dim newlabel_parametro As New Label

        newtext_parametro.Name = tx_id
        newtext_parametro.Width = 350
        newtext_parametro.TextAlign = HorizontalAlignment.Left
        newtext_parametro.Font = New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold)
        newlabel_parametro.Font = New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold)
        newlabel_parametro.Left = newtext_parametro.Left + newtext_parametro.Width + 50
        newlabel_parametro.ForeColor = System.Drawing.Color.FromArgb(169, 18, 33)
        newlabel_parametro.Text = label
        newlabel_parametro.Name = "lb_" & tx_id.ToString
        newlabel_parametro.AutoSize = True
        If My.Settings.attiva_debug Then
            AddHandler newtext_parametro.MouseDoubleClick, AddressOf txt_mousedoubleclick
            AddHandler newtext_parametro.MouseHover, AddressOf txt_mousehover
            AddHandler newtext_parametro.MouseLeave, AddressOf txt_mouseleave
        End If

        panel.Controls.Add(newtext_parametro)
        panel.Controls.Add(newlabel_parametro)

        controlla_funzioneacquisto(newtext_parametro, tx_id, panel)
    End Function
    ''' <summary>
    ''' The box's name is a base id. Mapping it to the function id makes it the debug function whose
    ''' commands button_Funzione_Click builds first.
    ''' </summary>
    Public Shared Sub txt_mousedoubleclick(sender As Object, e As EventArgs)
        Dim current_txt As TextBox
        current_txt = sender
        debug_id_funzione = get_funzionefromfunzionebase(current_txt.Name, ds_configurazione.Tables("rel_funzione_funzionebase"))

    End Sub
    Public Shared Sub txt_mousehover(sender As Object, e As EventArgs)
        Dim current_txt As TextBox
        current_txt = sender
        current_txt.ForeColor = Color.Red

    End Sub
    ''' <summary>
    ''' Leaving restores black, not the colour the box had before the hover.
    ''' </summary>
    Public Shared Sub txt_mouseleave(sender As Object, e As EventArgs)
        Dim current_txt As TextBox
        current_txt = sender
        current_txt.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Unless purchase checks are off, looks up the base function. If it is not marked acquistata,
    ''' hides control and adds a purchase button named 'bt_acquista_' plus the id, which
    ''' bt_acquista_click decodes. A text box gets the label 'Acquista', and any other control the
    ''' function's name. With no row for the id, the control stays visible. In a FlowLayoutPanel the
    ''' Location copied from control is overridden, so the purchase button is placed after the
    ''' panel's existing controls.
    ''' </summary>
    Public Shared Sub controlla_funzioneacquisto(control As Control, id_funzionebase As Integer, ByRef pn As Panel)
        If disattiva_checkacquisto = False Then
            Dim dt As New DataTable
            ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "id=" & id_funzionebase
            dt = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable
            For Each row As DataRow In dt.Rows
                Dim back_ground_solodiagnosi As New Button
                If row("acquistata") = False Then
                    back_ground_solodiagnosi.Location = New System.Drawing.Point(control.Left, control.Top)
                    back_ground_solodiagnosi.Width = control.Width

                    back_ground_solodiagnosi.Font = New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold)
                    back_ground_solodiagnosi.ForeColor = Color.Red
                    back_ground_solodiagnosi.AutoSize = True
                    If control.GetType = GetType(TextBox) Then
                        back_ground_solodiagnosi.Text = "Acquista"
                    Else
                        back_ground_solodiagnosi.Text = row("nome").ToString
                    End If
                    back_ground_solodiagnosi.Name = "bt_acquista_" & id_funzionebase
                    back_ground_solodiagnosi.BackgroundImageLayout = ImageLayout.Zoom
                    back_ground_solodiagnosi.ImageAlign = ContentAlignment.MiddleRight
                    back_ground_solodiagnosi.TextAlign = ContentAlignment.MiddleCenter
                    back_ground_solodiagnosi.TextImageRelation = TextImageRelation.ImageBeforeText

                    AddHandler back_ground_solodiagnosi.Click, AddressOf bt_acquista_click
                    pn.Controls.Add(back_ground_solodiagnosi)

                    control.Visible = False
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Opens the instrument named by the button unless its row has attiva_calcolo set. The order
    ''' matters: serial and debug settings are first saved from dt_strumenti, then the saved port is
    ''' test-opened and the serial number is read from the adapter. Only a licensed serial number
    ''' moves the main form to the SELEZIOANA_AUTO panel. tipo_servizio is set to STRUMENTI even
    ''' when the instrument is not opened.
    ''' </summary>
    Public Shared Sub bt_strumentoselezionato(sender As Object, e As EventArgs)
        Dim bt_sender As New Button
        Dim strumento_not_attivo As Boolean = False
        Dim id_strumento As String
        variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI
        bt_sender = CType(sender, Button)
        id_strumento = bt_sender.Name.ToString
        For Each row As DataRow In dt_strumenti.Rows
            If row("id_strumento") = id_strumento Then
                If row("attiva_calcolo") = True Then
                    strumento_not_attivo = True
                End If
            End If
        Next




        If strumento_not_attivo = False Then
            variabili.id_strumento = id_strumento
            'SALVO L'IMPOSTAZIONE DELLA PORTA SERIALE SELE POSSO LEGGERE
            'DEL DATASER
            Salva_impostazioniseriale(id_strumento, dt_strumenti)
            'SALVO LE INFORMAZIONI IN MERITO AL DEBUG
            Salvaimpostazionidebug(id_strumento, dt_strumenti)
            'TESTIOMIANZA DELLA PORTA SERIALE E VERIFICO CHE è BEN ACCESO
            If check_strumentocollegato() = True Then
                'CHECK LICENZA SULLA BASE DEL SERIALE
                If check_licenza(id_strumento, get_numeroseriale()) = True Then
                    MainForm.set_panel_navigazione(tipo_panel.SELEZIOANA_AUTO)
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Returns the pixel width of the widest nome rendered in Arial 10, so a combo box can fit its
    ''' longest entry; an empty table gives 0.
    ''' </summary>
    Public Shared Function setWidth_comboBox(item As DataTable) As Integer
        Dim size As New Size
        Dim size_new As Size

        For Each row As DataRow In item.Rows
            size_new = TextRenderer.MeasureText(row("nome").ToString, New Font("Arial", 10))
            If size_new.Width > size.Width Then
                size = TextRenderer.MeasureText(row("nome").ToString, New Font("Arial", 10))

            End If
        Next
        Return size.Width
    End Function
    ''' <summary>
    ''' Measures str in pixels as drawn in Arial 13 bold.
    ''' </summary>
    Public Shared Function setWidth(str As String) As Integer

        Return TextRenderer.MeasureText(str.ToString, New Font("Arial", 13, FontStyle.Bold)).Width
    End Function
    ''' <summary>
    ''' Province and municipality lists are fetched without any credentials; each returns the
    ''' reply's first table.
    ''' </summary>
    Public Shared Function get_provincia() As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.Getprovincia()
        ws.Close()
        Return ds.Tables(0)
    End Function
    Public Shared Function get_comune(id_provincia) As DataTable
        Dim ws As New ServiceReference1.ServiceClient
        Dim ds As DataSet
        ds = ws.Getcomune(id_provincia)
        ws.Close()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Sends the registration fields to the service without stored credentials. The password here
    ''' is the new user's own, not My.Settings.password.
    ''' </summary>
    Public Shared Function invia_registrazione(email As String, password As String, tipo_utente As String, codice_fiscale As String, partita_iva As String, ragione_sociale As String, nome As String, cognome As String, indirizzo As String, cap As String, provincia As String, comune As String, telefono As String, cellulare As String) As Boolean
        Dim ws As New ServiceReference1.ServiceClient
        Dim invia As Boolean = False
        invia = ws.invia_registrazione(email, password, tipo_utente, codice_fiscale, partita_iva, ragione_sociale, nome, cognome, indirizzo, cap, provincia, comune, telefono, cellulare)
        ws.Close()
        Return invia
    End Function
    ''' <summary>
    ''' These three validators return the service's Boolean as an Object, since no return type is
    ''' declared; each calls a separate service operation.
    ''' </summary>
    Public Shared Function checkemail(email As String)
        Dim ws As New ServiceReference1.ServiceClient
        Dim check_email As Boolean = False

        check_email = ws.Verificaemail(email)
        ws.Close()
        Return check_email
    End Function
    Public Shared Function checkpiva(partitaiva As String)
        Dim ws As New ServiceReference1.ServiceClient
        Dim check_email As Boolean = False

        check_email = ws.Checkpiva(partitaiva)
        ws.Close()
        Return check_email
    End Function
    Public Shared Function checkcf(codicefiscale As String)
        Dim ws As New ServiceReference1.ServiceClient
        Dim check_email As Boolean = False

        check_email = ws.Checkcf(codicefiscale)
        ws.Close()
        Return check_email
    End Function
    ''' <summary>
    ''' Reads the whole file into a byte array. On any error it shows a message box and returns
    ''' Nothing, so callers must handle a missing array. The size passes to ReadBytes as an Integer,
    ''' so a file over 2 GB overflows and takes the error path.
    ''' </summary>
    Public Shared Function Convertfile(filename As String) As Byte()
        Dim file_image() As Byte
        Try
            Dim fname As String = Path.GetFileName(filename)
            Dim finfo As IO.FileInfo = New IO.FileInfo(filename)
            Dim fsize As Long = finfo.Length
            Dim Size_MB As Double = finfo.Length / 1000000
            Dim fstream As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
            Dim reader As BinaryReader = New BinaryReader(fstream)
            file_image = reader.ReadBytes(fsize)
            reader.Close()
            fstream.Close()
            fstream.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Upload Error")
        End Try
        Return file_image
    End Function
    ''' <summary>
    ''' The user sent to the service is My.Settings.id_utente, not the user_id argument, followed by
    ''' the stored login credentials.
    ''' </summary>
    Public Shared Function invia_ticket(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_sistema As Integer, id_impianto As Integer, telaio As String, anno As String, sistema As String, diagno As String, nome_file As String, file As Byte(), codice_errore As String, descrizione_problema As String, user_id As String, targa As String, km_tot As String, centralina_errore As String, diagnosi_utilizzata As String) As Boolean
        Dim ws As New ServiceReference1.ServiceClient

        Dim esito As Boolean = ws.inviaticket(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, telaio, anno, sistema, diagno, nome_file, file, codice_errore, descrizione_problema, My.Settings.id_utente, targa, km_tot, centralina_errore, diagnosi_utilizzata, My.Settings.user_id, My.Settings.password.ToString)
        ws.Close()
        Return esito
    End Function
    ''' <summary>
    ''' Same service operation and argument order as invia_ticket, with the attachment bytes passed
    ''' as files.
    ''' </summary>
    Public Shared Function invia_ticket_dt_files(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_sistema As Integer, id_impianto As Integer, telaio As String, anno As String, sistema As String, diagno As String, nome_file As String, files As Byte(), codice_errore As String, descrizione_problema As String, user_id As String, targa As String, km_tot As String, centralina_errore As String, diagnosi_utilizzata As String) As Boolean
        Dim ws As New ServiceReference1.ServiceClient

        Dim esito As Boolean = ws.inviaticket(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, telaio, anno, sistema, diagno, nome_file, files, codice_errore, descrizione_problema, My.Settings.id_utente, targa, km_tot, centralina_errore, diagnosi_utilizzata, My.Settings.user_id, My.Settings.password.ToString)
        ws.Close()
        Return esito
    End Function
    'la funzione serve per fare in modo che aggiunga il prodotto al carrello
    Public Shared Sub aggiungi_prodotto_Carrello(id_prodotto As String, nomeprodotto As String, codice_prodotto As String, qta As String, prezzo As Double)
        ' Builds the cart schema on first use, when the table has no columns yet, keyed by an
        ' auto-increment id seeded at 1. Because an id is never 0, controllo = 0 can mean not
        ' found. A product already in the cart only gets its quantity raised by one, whatever qta
        ' was passed; only a new product stores qta and prezzo.
        Dim row_prodotto As DataRow
        'se è vuoto flavorizzo la tabella
        If dt_carrello.Columns.Count = 0 Then
            Dim prodotto_primaryKey(1) As DataColumn
            dt_carrello.Columns.Add("id").AutoIncrement = True
            dt_carrello.Columns("id").AutoIncrementSeed = 1
            dt_carrello.Columns.Add("id_prodotto").DefaultValue = "0"
            dt_carrello.Columns.Add("nomeprodotto").DefaultValue = ""
            dt_carrello.Columns.Add("codice_prodotto").DefaultValue = ""
            dt_carrello.Columns.Add("qta").DefaultValue = "0"
            dt_carrello.Columns.Add("prezzo").DefaultValue = 0.0
            prodotto_primaryKey(0) = dt_carrello.Columns("id")
            dt_carrello.PrimaryKey = prodotto_primaryKey
        End If
        Dim controllo As Integer = 0
        For i = 0 To dt_carrello.Rows.Count - 1
            If dt_carrello.Rows(i)("id_prodotto") = id_prodotto Then
                controllo = dt_carrello.Rows(i)("id")
            End If
        Next

        If controllo = 0 Then
            row_prodotto = dt_carrello.NewRow
            row_prodotto("id_prodotto") = id_prodotto
            row_prodotto("nomeprodotto") = nomeprodotto
            row_prodotto("codice_prodotto") = codice_prodotto
            row_prodotto("qta") = qta
            row_prodotto("prezzo") = If(prezzo.ToString = "", 0.0, prezzo)
            dt_carrello.Rows.Add(row_prodotto)
        Else

            row_prodotto = dt_carrello.Rows.Find(controllo)
            ' qta is a text column, so VB's late binding turns '2' + 1 into 3, which is stored
            ' back as '3'.
            row_prodotto("qta") = row_prodotto("qta") + 1
            dt_carrello.AcceptChanges()
        End If
    End Sub
    ''' <summary>
    ''' Find converts id_row to the key's type. An unknown id gives Nothing, and Delete then throws.
    ''' Delete removes a never-accepted row at once but only marks an accepted one as Deleted, and
    ''' aggiungi_prodotto_Carrello accepts all rows whenever it raises a quantity.
    ''' </summary>
    Public Shared Sub elimina_prodotto_Carrello(id_row As String)

        dt_carrello.Rows.Find(id_row).Delete()

    End Sub
    ''' <summary>
    ''' Counts rows, one per distinct product, not the total quantity.
    ''' </summary>
    Public Shared Function numeroprodotti_carrello() As Integer
        Return dt_carrello.Rows.Count
    End Function
    ''' <summary>
    ''' Sums qta × prezzo over the rows, with the text qta converted by late binding. Example: '2'
    ''' at 9.5 and '1' at 3 give 22.
    ''' </summary>
    Public Shared Function somma_carrello()
        Dim totale As Double = 0.0

        For i = 0 To dt_carrello.Rows.Count - 1
            totale = totale + (dt_carrello.Rows(i)("qta") * (dt_carrello.Rows(i)("prezzo")))

        Next
        Return totale
    End Function
    ''' <summary>
    ''' Line total for one cart row found by id. An unknown id makes Find return Nothing, and the
    ''' indexing then throws.
    ''' </summary>
    Public Shared Function somma_carrello_prodotto(id_row As String)
        Dim totale As Double = 0.0
        totale = totale + (dt_carrello.Rows.Find(id_row)("qta") * (dt_carrello.Rows.Find(id_row)("prezzo")))


        Return totale
    End Function

    ''' <summary>
    ''' Binds the grid straight to the shared cart table, so additions and deletions appear without
    ''' rebinding.
    ''' </summary>
    Public Shared Sub datab_carrello(ByRef gv As DataGridView, autogeneratecolumns As Boolean)
        gv.AutoGenerateColumns = autogeneratecolumns
        gv.DataSource = dt_carrello
    End Sub
    Public Enum tipo_richiesta
        MARCA = 0
        MODELLO = 1
        MOTORIZZAZIONE = 2
        CODICE_MOTORE = 3
        SISTEMA = 4
        IMPIANTO = 5
    End Enum
    ''' <summary>
    ''' bt_strumentoselezionato stores STRUMENTI in variabili.tipo_servizio.
    ''' </summary>
    Public Enum tipo_servizio
        TICKET = 0
        BANCADATI = 1
        ANOMALIE = 2
        STRUMENTI = 3
    End Enum
    ''' <summary>
    ''' Selects the configuration table for the page-dependent methods; for example, PAGINA_SIMULA
    ''' maps to funzioni_simulazione and PAGINA_VALES to funzioni_vales. No method in this class
    ''' maps PAGINA_TARATURE to a table.
    ''' </summary>
    Public Enum tipo_pagina
        PAGINA_INFOECU = 0
        PAGINA_PARAMETRI = 1
        PAGINA_ERRORI = 2
        PAGINA_TARATURE = 3
        PAGINA_SIMULA = 4
        PAGINA_VALES = 5
        PAGINA_CONFIGURAZIONI = 6
        PAGINA_ATTUATORI = 7
    End Enum
    ''' <summary>
    ''' Passed to MainForm.set_panel_navigazione; bt_strumentoselezionato uses SELEZIOANA_AUTO after
    ''' a licence check succeeds.
    ''' </summary>
    Public Enum tipo_panel
        SELEZIONA_MAIN = 0
        SELEZIONA_STRUMENTO = 1
        SELEZIOANA_AUTO = 2
        SELEZIONA_CONNETTORE = 3
        SELEZIONA_PANNELLOUTENTE = 4
        SELEZIONA_UTILITY = 5
        SELEZIONA_HOMESTURMENTO = 6
        SELEZIOAN_PAGINE = 7
        SELEZIONA_VALES = 8
        SELEZIONA_ASSISTENZA = 9
        SELEZIONA_PRODOTTI = 10
        SELEZIONA_TICKET = 11
        SELEZIONA_SCHEDE = 12
        SELEZIONA_DISPLAYSCHEDA = 13
        SELEZIONA_LOADING = 14
        SELEZIONA_CARRELLO = 15

    End Enum
    Public Enum tipo_pagina_Carrello

        PAGINA_CARRELLO = 0
        PAGINA_LISTAPRODOTTI = 1
        PAGINA_CONFERMAORDINE = 2
    End Enum
    Public Enum tipo_pannelloutente
        PANNELLOUTENTE_DATIANAGRAFICI = 0
        PANNELLOUTENTE_CAMBIOPW = 1
        PANNELLOUTENTE_FATTURE = 2
        PANNELLOUTENTE_COUPON = 3
        PANNELLOUTENTE_SERVIZI = 4
        PANNELLOUTENTE_STRUMENTI = 5
        PANNELLOUTENTE_ORDINI = 6
        PANNELLOUTENTE_DOWNLOAD = 7
        PANNELLOUTENTE_PRODOTTI = 8
        PANNELLOUTENTE_ASSISTENZA = 9
        PANNELLOUTENTE_FORMAZIONE = 10
    End Enum

End Class
