' The form reads live values from a device over SerialPort1 and shows them on several pages.
' caricaconfigurazione_attuatori and caricaconfigurazione_vales bind the page's functions and send
' each configured function's commands once. They then collect the commands that must repeat into
' dt_ripetitivi: if there are any, timer_letturaparametri starts; otherwise the background timer
' is turned back on. Each tick of timer_letturaparametri resends those commands and writes the
' cleaned replies, after the rules are applied, into the grid, text boxes or gauge of
' pagina_current. timer_background sends the dt_comandibackground commands, and other handlers
' fill the vehicle selection list and match and describe faults.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads the actuator page and sends each configured function's commands once, then decides
    ''' whether polling is needed. Every command table built here is kept in ds_comandi, because
    ''' get_comandiripetitivi derives the repeating commands from all of them.
    ''' </summary>
    Public Sub caricaconfigurazione_attuatori()


        ' timer_background's Tick reopens and closes SerialPort1 for each of its commands, so it
        ' is stopped before this method uses the port.
        disattiva_background(timer_background)
        Dim dt_questecomponenti As DataTable
        Dim view_base As DataView
        Dim view_tipofunzione As New DataView
        Dim dt_ris_attuatori As New DataTable
        Dim debug_funzione As String

        ' The filter stays set on the shared DefaultView after this method, and ToTable copies
        ' only the rows it passes; for example, id_pagina 3 gives the filter "pagina=3".
        ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "pagina=" & id_pagina

        dt_questecomponenti = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable()



        view_base = dt_questecomponenti.DefaultView

        gv_paginaattuatori_pulsanti.AutoGenerateColumns = False
        gv_paginaattuatori_pulsanti.ClearSelection()
        gv_paginaattuatori_pulsanti.DataSource = view_base.ToTable
        ' Removing the previous page's tables makes Count - 1 below always index the table that
        ' was just added.
        ds_comandi.Tables.Clear()


        'Prima eseguo le funzioni da form
        ds_configurazione.Tables("funzioni_form").DefaultView.RowFilter = "pagina=" & id_pagina
        For Each datarow_riga As DataRow In ds_configurazione.Tables("funzioni_form").DefaultView.ToTable().Rows

            ds_comandi.Tables.Add(get_costruiscicomandi(datarow_riga("funzione"), ds_configurazione))
            ' Each reply overwrites dt_rispostaform, so only the last form function's reply stays
            ' there.
            dt_rispostaform = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
        Next


        'Poi eseguo le funzioni degli attuatori
        For Each datarow_riga As DataRow In ds_configurazione.Tables("funzioni_attuatori").Rows

            ds_comandi.Tables.Add(get_costruiscicomandi(datarow_riga("funzione"), ds_configurazione))

            ' A failing send does not stop the loop. debug_funzione holds debug_id_funzione, or
            ' the exception message when the send throws.
            Try

                debug_funzione = debug_id_funzione
                dt_ris_attuatori = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
            Catch ex As Exception
                debug_funzione = ex.Message

            End Try
        Next



        ' Reset drops both rows and columns, so Merge takes the schema of whatever
        ' get_comandiripetitivi returns.
        dt_ripetitivi.Reset()

        dt_ripetitivi.Merge(get_comandiripetitivi(ds_comandi))

        ' When there are repeating commands, timer_letturaparametri takes over the port. Otherwise
        ' background polling is restarted through Invoke, so the timer is handled on the form's
        ' thread.
        If dt_ripetitivi.Rows.Count > 0 Then

            timer_letturaparametri.Start()
        Else

            Invoke(Sub() attiva_background(timeout_background, timer_background))
        End If

    End Sub

    ''' <summary>
    ''' Builds a new result table on each call and binds it to gv_listaerrori. An error row matches
    ''' when its codice_errore appears anywhere in stringa_errori, ignoring case
    ''' (CompareMethod.Text). For example, "P0100 P0200" matches the codes P0100 and p0200, and also
    ''' a shorter code such as P01, because the test is a substring search.
    ''' </summary>
    Public Sub trova_guasti(ByVal stringa_errori As String)


        Dim function_timer_letturaparametri_Tick_sender As String = ""
        Dim dt_impianto_errori As DataTable
        Dim dt_risultatiguasti As New DataTable


        ' id numbers the result rows by itself as they are added; descrizione and id_errore are
        ' copied from the matching error row.
        dt_risultatiguasti.Columns.Add("id").AutoIncrement = True
        dt_risultatiguasti.Columns.Add("descrizione")
        dt_risultatiguasti.Columns.Add("id_errore")

        dt_impianto_errori = ds_configurazione.Tables("impianto_errori")

        Dim newrow As DataRow

        For Each riga_impianto_errori As DataRow In dt_impianto_errori.Rows
            If InStr(stringa_errori, riga_impianto_errori("codice_errore").ToString, CompareMethod.Text) > 0 Then
                newrow = dt_risultatiguasti.NewRow
                newrow("descrizione") = riga_impianto_errori("descrizione")
                newrow("id_errore") = riga_impianto_errori("id")
                dt_risultatiguasti.Rows.Add(newrow)

            End If
        Next

        ' When nothing matches, one placeholder row with id_errore 0 is shown, so the grid always
        ' shows a row.
        If dt_risultatiguasti.Rows.Count > 0 Then
            gv_listaerrori.DataSource = dt_risultatiguasti
        Else
            newrow = dt_risultatiguasti.NewRow

            newrow("descrizione") = "Nessun errore rilevato"
            newrow("id_errore") = 0
            dt_risultatiguasti.Rows.Add(newrow)
            gv_listaerrori.DataSource = dt_risultatiguasti
        End If
    End Sub
    ''' <summary>
    ''' Builds the Vales page: one button or text box for each distinct function. It then sends the
    ''' form functions flagged Vales and every funzioni_vales function once, showing each reply in
    ''' the text box named after its base function. Polling starts as in
    ''' caricaconfigurazione_attuatori, except that the timer interval comes from the repeating
    ''' commands.
    ''' </summary>
    Public Sub caricaconfigurazione_vales()



        'Svuoto la configurazione di addestramento 

        disattiva_background(timer_background)


        Dim dt_funzioni_pulsanti As DataTable

        ' This page is chosen by name rather than by id_pagina; the shared view keeps this filter
        ' afterwards.
        ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "nomepagina='Vales'"
        dt_funzioni_pulsanti = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable()


        Dim posizione As New Point()

        dt_strumenti = get_listastrumenti()


        ' The first control is placed at (21, 35) inside pn_pulsanti_vales.
        posizione.X = 21
        posizione.Y = 35

        pn_pulsanti_vales.Controls.Clear()


        ' ToTable(True, ...) keeps distinct combinations of nome, id and output, so duplicate rows
        ' give one control. output 0 adds a button, 1 adds a text box, and any other value adds
        ' nothing.
        For Each myRow As DataRow In dt_funzioni_pulsanti.DefaultView.ToTable(True, "nome", "id", "output").Rows

            Select Case myRow("output")

                Case 0

                    AddNewButton(myRow("nome"), myRow("id"), pn_pulsanti_vales, posizione)

                Case 1

                    AddNewTextBox(myRow("nome"), myRow("id"), pn_pulsanti_vales, posizione)

            End Select

        Next

        Dim dt_questecomponenti As New DataTable
        Dim dt_tipofunzione As New DataTable
        Dim dt_ris_attuatori As New DataTable
        Dim text_box_vales As New TextBox
        ' The Vales commands are collected in this local DataSet, not in ds_comandi.
        Dim ds_comandi_vales As New DataSet
        Dim dt_last_risposta As New DataTable

        Dim dr_current As DataRow

        'Prima eseguo le funzioni da form
        ds_configurazione.Tables("funzioni_form").DefaultView.RowFilter = "Vales=1"
        ' Form functions are chosen here by their Vales=1 column, not by page; the filter stays on
        ' the shared view.
        For Each datarow_riga As DataRow In ds_configurazione.Tables("funzioni_form").DefaultView.ToTable().Rows

            ds_comandi_vales.Tables.Add(get_costruiscicomandi(datarow_riga("funzione"), ds_configurazione))
            dt_rispostaform = invia_comandi(SerialPort1, ds_comandi_vales.Tables(ds_comandi_vales.Tables.Count - 1))
        Next


        'Poi eseguo le funzioni degli attuatori
        For Each datarow_riga As DataRow In ds_configurazione.Tables("funzioni_vales").Rows

            ' The Vales builder also receives the row's vales_coppia and vales_posizione values.
            ds_comandi_vales.Tables.Add(get_costruiscicomandiVales(datarow_riga("funzione"), ds_configurazione, datarow_riga("vales_coppia"), datarow_riga("vales_posizione")))

            Try
                ' The box is looked up by name among all nested controls, using the base function
                ' mapped from the function id. A name with no match gives Nothing. A match that is
                ' not a TextBox fails the conversion and is set to Nothing in the Catch.
                text_box_vales = Controls.Find(get_funzioneTofunzionebase(datarow_riga("funzione"), ds_configurazione.Tables("rel_funzione_funzionebase")), True).FirstOrDefault

            Catch ex As Exception


                text_box_vales = Nothing

            End Try

            ' Functions without a box are still added to ds_comandi_vales and so can become
            ' repeating commands, but they are not sent here.
            If IsNothing(text_box_vales) Then

            Else
                Try

                    ' The box shows the function id until the reply is decoded; any exception
                    ' below replaces the text with the exception message.
                    text_box_vales.Text = datarow_riga("funzione")


                    dt_last_risposta = invia_comandi(SerialPort1, ds_comandi_vales.Tables(ds_comandi_vales.Tables.Count - 1))
                    ' Only the last row of the reply table is used; an empty table makes Last
                    ' throw, which ends in the Catch.
                    dr_current = dt_last_risposta.AsEnumerable.Last
                    text_box_vales.Text = pulisci_stringa_risposta(dr_current("comando_id"), datarow_riga("funzione"), ds_configurazione.Tables("funzioni_comandi_bonifica"), dr_current("risposta").ToString)
                    text_box_vales.Text = applica_regole(text_box_vales.Text, ds_configurazione, datarow_riga("funzione"), dr_current("comando_id"), dr_current("risposta").ToString, ds_comandi_vales, Nothing, dt_last_risposta, dt_last_risposta)

                Catch ex As Exception

                    text_box_vales.Text = ex.Message

                End Try


            End If


        Next

        ' Unlike the actuator load, dt_ripetitivi is replaced by the returned table instead of
        ' being reset and merged.
        dt_ripetitivi = get_comandiripetitivivales(ds_comandi_vales)

        If dt_ripetitivi.Rows.Count > 0 Then

            Invoke(Sub()
                       ' The interval comes from get_maxtimeout over the repeating rows, and it is
                       ' set before Start so that the first tick already uses it.
                       timer_letturaparametri.Interval = get_maxtimeout(dt_ripetitivi)

                       timer_letturaparametri.Start()
                   End Sub)


        Else

            Invoke(Sub() attiva_background(timeout_background, timer_background))

        End If
    End Sub
    ''' <summary>
    ''' Fills listview_elencoauto with the choices for one step of vehicle selection; id is the
    ''' value chosen at the previous step. CODICE_MOTORE, SISTEMA and IMPIANTO also read earlier
    ''' choices kept in the id_selezionaauto fields. In STRUMENTI service the _funzioni queries are
    ''' used, and the MARCA to SISTEMA steps also pass id_strumento.
    ''' </summary>
    Public Sub datab_selezionaauto(ByVal id As Integer, ByVal tipo As tipo_richiesta)

        Dim dt_elencoauto As New DataTable
        Dim myCheckBox As New CheckBox
        Dim dt_veicolirecenti As New DataTable

        dt_veicolirecenti.Columns.Add("id")
        dt_veicolirecenti.Columns.Add("nome")


        ' The wait cursor is shown while the query runs and is restored at the end of the method.
        Cursor.Current = Cursors.WaitCursor

        Select Case tipo

            Case tipo_richiesta.MARCA


                If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then

                    dt_elencoauto = get_marche_funzioni(id, id_strumento)


                Else


                    dt_elencoauto = get_marche(id)
                End If

                listview_elencoauto.ValueMember = "id"
                listview_elencoauto.DisplayMember = "nome"
                listview_elencoauto.DataSource = dt_elencoauto


            Case tipo_richiesta.MODELLO


                If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then

                    dt_elencoauto = get_modelli_funzioni(id, id_strumento)


                Else

                    dt_elencoauto = get_modelli(id)
                End If

                listview_elencoauto.ValueMember = "id"
                listview_elencoauto.DisplayMember = "nome"
                listview_elencoauto.DataSource = dt_elencoauto
            Case tipo_richiesta.MOTORIZZAZIONE

                If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then

                    dt_elencoauto = get_motorizzazioni_funzioni(id, id_strumento)


                Else

                    dt_elencoauto = get_motorizzazioni(id)
                End If

                listview_elencoauto.ValueMember = "id"
                listview_elencoauto.DisplayMember = "nome"
                listview_elencoauto.DataSource = dt_elencoauto
            Case tipo_richiesta.CODICE_MOTORE


                If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then

                    dt_elencoauto = get_codicemotore_funzioni(id_selezionaauto_marca, id_selezionaauto_modello, id, id_strumento)


                Else

                    dt_elencoauto = get_codicemotore(id_selezionaauto_marca, id_selezionaauto_modello, id)
                End If

                listview_elencoauto.ValueMember = "id"
                listview_elencoauto.DisplayMember = "nome"
                listview_elencoauto.DataSource = dt_elencoauto
            Case tipo_richiesta.SISTEMA

                listview_elencoauto.ValueMember = "id"
                listview_elencoauto.DisplayMember = "nome"

                ' For SISTEMA only the STRUMENTI and ANOMALIE services bind new data; in any other
                ' service the list keeps its previous source.
                If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then
                    dt_elencoauto = get_sistema_codicemotore_funzioni(id_selezionaauto_codicemotore, id_strumento)

                    listview_elencoauto.DataSource = dt_elencoauto

                ElseIf variabili.tipo_servizio = generale.tipo_servizio.ANOMALIE Then

                    dt_elencoauto = get_sistema()
                    ' Only top-level systems, those with padre 0, are listed; ToTable copies just
                    ' those rows for binding.
                    dt_elencoauto.DefaultView.RowFilter = "padre=0"
                    listview_elencoauto.DataSource = dt_elencoauto.DefaultView.ToTable

                End If
            Case tipo_richiesta.IMPIANTO


                If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then

                    dt_elencoauto = get_impianto_codicemotoresistema_funzioni(id_selezionaauto_codicemotore, id_Selezionaauto_sistema)

                Else

                    dt_elencoauto = get_impianto(id_Selezionaauto_sistema)

                End If
                listview_elencoauto.DataSource = dt_elencoauto
                listview_elencoauto.ValueMember = "id"
                listview_elencoauto.DisplayMember = "nome"

        End Select


        Cursor.Current = Cursors.Default

    End Sub



    ''' <summary>
    ''' In STRUMENTI service, choosing an engine code loads the system list; in BANCADATI and
    ''' ANOMALIE it moves straight to card selection.
    ''' </summary>
    Private Sub dp_selezionaauto_codicemotore_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)


        Select Case variabili.tipo_servizio

            Case generale.tipo_servizio.STRUMENTI
                datab_selezionaauto(id_selezionaauto_codicemotore, generale.tipo_richiesta.SISTEMA)

            Case generale.tipo_servizio.BANCADATI
                set_panel_navigazione(generale.tipo_panel.SELEZIONA_SCHEDE)
            Case generale.tipo_servizio.ANOMALIE
                set_panel_navigazione(generale.tipo_panel.SELEZIONA_SCHEDE)

        End Select

    End Sub

    Private Sub dp_selezionaveicolirecenti_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sends every background command, closing and reopening the port around each one, and logs
    ''' each reply.
    ''' </summary>
    Private Sub timer_background_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_background.Tick

        Dim background_risposta As String = ""

        For Each dr_row As DataRow In dt_comandibackground.Rows
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            SerialPort1.Open()
            ' Replace removes every occurrence of the command text, not only the echo at the
            ' start; for example, command "AB" with reply "AB 12" gives " 12".
            background_risposta = sendObdRequest(dr_row("comando").ToString(), SerialPort1, False, dr_row("timeout").ToString, dr_row("timeout_char").ToString()).Replace(dr_row("comando").ToString, "")
            generale.Scrivi_log(Current_log, vbTab & dr_row("comando") & vbTab & background_risposta, "BACKGROUND")
            SerialPort1.Close()

        Next

    End Sub

    Private Sub gv_listaparametri_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_listaparametri.CellContentClick


    End Sub

    ''' <summary>
    ''' Resends every row of dt_ripetitivi on each tick and routes the replies by pagina_current: to
    ''' the parameter grid, to a button grid, or to the Vales boxes and gauges.
    ''' </summary>
    Public Sub timer_letturaparametri_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_letturaparametri.Tick

        Dim function_timer_letturaparametri_Tick_sender As String


        Dim risposta_str_current As String

        Dim risposta_pulita_current As String

        ' Each tick keeps the background timer off while repeating rows exist, so both timers
        ' never poll the port together.
        If dt_ripetitivi.Rows.Count > 0 Then
            disattiva_background(timer_background)

        End If

        Dim arraycomandi As New ArrayList

        Select Case pagina_current

            Case generale.tipo_pagina.PAGINA_PARAMETRI


                For Each dr_riga As DataRow In dt_ripetitivi.Rows

                    ' The row's timeout is used as milliseconds before its request; for example, a
                    ' timeout of 200 waits 200 ms. A tick therefore lasts at least the sum of all
                    ' row timeouts.
                    System.Threading.Thread.Sleep(dr_riga("timeout"))
                    ' An error shows this row's cleaned reply, if there is one, not the row before's.
                    risposta_pulita_current = ""

                    Try

                        risposta_str_current = sendObdRequest(dr_riga("comando").ToString(), SerialPort1, True, dr_riga("timeout").ToString, dr_riga("timeout_char").ToString()).Replace(dr_riga("comando").ToString, "")
                        generale.Scrivi_log(Current_log, get_nomefunzione(dr_riga("funzione")) & vbTab & dr_riga("comando") & vbTab & risposta_str_current & vbTab, "PARAMETRI")

                        risposta_pulita_current = pulisci_stringa_risposta(dr_riga("comando_id"), dr_riga("funzione"), ds_configurazione.Tables("funzioni_comandi_bonifica"), risposta_str_current)

                        risposta_pulita_current = applica_regole(risposta_pulita_current, ds_configurazione, dr_riga("funzione"), dr_riga("comando_id"), risposta_str_current, Nothing, dt_ripetitivi, Nothing, Nothing)


                    Catch ex As Exception

                        risposta_pulita_current = "ERROR - " & risposta_pulita_current

                    End Try
                    ' The value goes into the dt_funzione_incorso row whose primary key is the
                    ' base function mapped from the row's function; Rows.Find needs that key on
                    ' the table.
                    dt_funzione_incorso.Rows.Find(get_funzioneTofunzionebase(dr_riga("funzione"), ds_configurazione.Tables("rel_funzione_funzionebase")))("valore") = risposta_pulita_current

                    gv_listaparametri.DataSource = dt_funzione_incorso


                Next
                ' Under Mono the grid is not redrawn when a value of its bound table changes.
                gv_listaparametri.Invalidate()

            Case generale.tipo_pagina.PAGINA_SIMULA, generale.tipo_pagina.PAGINA_CONFIGURAZIONI, generale.tipo_pagina.PAGINA_ATTUATORI

                Dim textbox_current As New TextBox


                For Each dr_current As DataRow In dt_ripetitivi.Rows()

                    ' debug_id_funzione holds the function being sent; the grid update below reads
                    ' it to find the base function row.
                    debug_id_funzione = dr_current("funzione").ToString

                    risposta_str_current = sendObdRequest(dr_current("comando").ToString(), SerialPort1, False, dr_current("timeout").ToString, dr_current("timeout_char").ToString()).Replace(dr_current("comando").ToString, "")
                    risposta_pulita_current = pulisci_stringa_risposta(dr_current("comando_id"), dr_current("funzione"), ds_configurazione.Tables("funzioni_comandi_bonifica"), risposta_str_current)

                    ' Only regulated rows update a grid; other rows are sent and cleaned but not
                    ' shown.
                    If dr_current("regolazione") = True Or dr_current("regolazione_char") = True Then


                        ' These commands are sent without reading the reply, so the value shown is
                        ' the one the regulated command sets.
                        risposta_pulita_current = applica_regole(dr_current("comando").ToString, ds_configurazione, dr_current("funzione"), dr_current("comando_id"), risposta_str_current, Nothing, dt_ripetitivi, Nothing, Nothing)

                        ' The configuration page writes to the configurations grid, the actuator
                        ' page to the actuators grid, and the simulation page to the simulations
                        ' grid, setting the "valore" cell of the base function's row.
                        datagridview_settextbox(If(pagina_current = generale.tipo_pagina.PAGINA_CONFIGURAZIONI, gv_paginaconfigurazioni_pulsanti, If(pagina_current = generale.tipo_pagina.PAGINA_ATTUATORI, gv_paginaattuatori_pulsanti, gv_paginasimulazioni_pulsanti)), "valore", risposta_pulita_current, get_funzioneTofunzionebase(debug_id_funzione, ds_configurazione.Tables("rel_funzione_funzionebase")))
                    Else

                    End If


                Next

            Case generale.tipo_pagina.PAGINA_VALES

                For Each dr_current As DataRow In dt_ripetitivi.Rows()

                    Dim textbox_current As New TextBox
                    Dim label_current As New Label

                    risposta_str_current = sendObdRequest(dr_current("comando").ToString(), SerialPort1, True, dr_current("timeout").ToString, dr_current("timeout_char").ToString()).Replace(dr_current("comando").ToString, "")

                    generale.Scrivi_log(Current_log, get_nomefunzione(dr_current("funzione")) & vbTab & dr_current("comando") & vbTab & risposta_str_current & vbTab, "VALES")
                    risposta_pulita_current = pulisci_stringa_risposta(dr_current("comando_id"), dr_current("funzione"), ds_configurazione.Tables("funzioni_comandi_bonifica"), risposta_str_current)

                    ' visualizza_vales sets a control's text, so it runs through Invoke.
                    Invoke(Sub() visualizza_vales(dr_current("funzione"), dr_current, risposta_pulita_current, risposta_str_current))

                    Dim id_funzionebase As String = get_funzioneTofunzionebase(dr_current("funzione"), ds_configurazione.Tables("rel_funzione_funzionebase"))

                    ' Position rows move the arrow only when check_acqusitataonly passes for the
                    ' base function. The degree sign is stripped before parsing, so "-45°" gives
                    ' -45. A value that does not parse leaves the arrow where it was but still
                    ' shows Panel2.
                    If dr_current("posizione") = True And check_acqusitataonly(id_funzionebase) Then
                        Dim valore As Double = 0
                        If Double.TryParse(risposta_pulita_current.ToString.Replace("°", ""), valore) Then
                            posizione_freccia(valore)
                        End If

                        Panel2.Visible = True
                    Else
                        If My.Settings.attiva_debug Then

                        End If

                    End If
                    ' Torque rows follow the same test; text that does not parse as a number
                    ' leaves lb_valorecoppia with its previous value.
                    If dr_current("coppia") = True And check_acqusitataonly(id_funzionebase) Then

                        Dim valore As Double = 0
                        If Double.TryParse(risposta_pulita_current, valore) Then

                            lb_valorecoppia.Text = valore

                        End If

                        Panel2.Visible = True
                        lb_coppia.Visible = True
                        lb_valorecoppia.Visible = True


                    Else
                        If My.Settings.attiva_debug Then


                        End If


                    End If

                Next

        End Select

        ' Under Mono the next tick comes before any paint while a tick outlasts the interval: what
        ' this one changed is drawn now.
        Call ridisegna(Me)

    End Sub

    ''' <summary>
    ''' Update only paints regions that are already invalid, at once; the recursion applies it to
    ''' every nested control.
    ''' </summary>
    Private Sub ridisegna(ByVal controllo As Control)
        controllo.Update()
        For Each figlio As Control In controllo.Controls
            ridisegna(figlio)
        Next
    End Sub

    ''' <summary>
    ''' Shows a polled Vales value in the value box of its base function, decoded by the rules as
    ''' caricaconfigurazione_vales does on load. A function without a box is skipped.
    ''' </summary>
    Public Sub visualizza_vales(ByVal id_funzione As String, ByVal dr_current As DataRow, ByVal risposta_pulita As String, ByVal risposta As String)
        ' OfType(Of TextBox) ignores any non-TextBox control that has the same name.
        Dim text_box_vales As TextBox = Controls.Find(get_funzioneTofunzionebase(id_funzione, ds_configurazione.Tables("rel_funzione_funzionebase")), True).OfType(Of TextBox).FirstOrDefault
        If IsNothing(text_box_vales) Then Exit Sub
        text_box_vales.Text = applica_regole(risposta_pulita, ds_configurazione, id_funzione, dr_current("comando_id"), risposta, Nothing, dt_ripetitivi, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Maps an angle in degrees to the arrow's X: 400 + angle × factor, clamped to the range 2 to
    ''' 800. The checks run from wide to narrow and the last match wins, so the factor is 1.6 for
    ''' 101 to 360 degrees in magnitude and 2 otherwise. For example, 90 gives 580, 180 gives 688,
    ''' and -300 gives -80, which is clamped to 2.
    ''' </summary>
    Public Sub posizione_freccia(ByVal valore As Double)

        Dim posizione_base As Integer = 400

        Dim fattore_spostamento As Double = 2
        ' Converting to Integer rounds half to even, so 2.5 becomes 2; the label below still shows
        ' the unrounded value.
        Dim posizione_int As Integer = valore
        Dim posizione_current As Integer = 0
        If posizione_int >= -540 And posizione_int <= 540 Then fattore_spostamento = 2
        If posizione_int >= -360 And posizione_int <= 360 Then fattore_spostamento = 1.6
        If posizione_int >= -200 And posizione_int <= 200 Then fattore_spostamento = 1.6
        If posizione_int >= -100 And posizione_int <= 100 Then fattore_spostamento = 2
        If posizione_int >= -40 And posizione_int <= 40 Then fattore_spostamento = 2
        If posizione_int >= -10 And posizione_int <= 10 Then fattore_spostamento = 2


        lb_valorefrecciaposizione.Text = valore & "°"



        posizione_current = posizione_base + (posizione_int * fattore_spostamento)


        ' The bounds 2 and 800 themselves go to the else branches, which place the arrow at the
        ' same X.
        If posizione_current < 800 And posizione_current > 2 Then

            pn_freccia.Location = New Point(posizione_current, pn_freccia.Location.Y)
        Else
            If posizione_current >= 800 Then
                pn_freccia.Location = New Point(800, pn_freccia.Location.Y)
            Else
                pn_freccia.Location = New Point(2, pn_freccia.Location.Y)

            End If
        End If



    End Sub

    ''' <summary>
    ''' Header clicks have RowIndex -1 and are ignored. The first cell of the clicked row goes to
    ''' get_descrizioneestesa, and the returned text becomes the document of WebBrowser_errori.
    ''' </summary>
    Private Sub gv_listaerrori_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_listaerrori.CellClick
        If e.RowIndex > -1 Then
            Dim dr_guasto As DataGridViewRow


            dr_guasto = gv_listaerrori.Rows(e.RowIndex)

            WebBrowser_errori.DocumentText = get_descrizioneestesa(dr_guasto.Cells(0).Value.ToString, generale.tipo_pagina.PAGINA_ERRORI)

        End If
    End Sub

    Private Sub gv_paginasimulazioni_pulsanti_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gv_paginasimulazioni_pulsanti.SelectionChanged

        ' Clearing the selection on every change keeps the simulation grid without a highlighted
        ' row.
        gv_paginasimulazioni_pulsanti.ClearSelection()
    End Sub

End Class
