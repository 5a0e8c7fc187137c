' Builds the row of page buttons from the configuration DataSet and, for each page, loads that
' page's functions, sends their commands over SerialPort1 and shows the decoded replies in the
' page's grid. clickpagina turns the clicked button's name back into a page name and id_pagina,
' then calls set_pagine_Strumento with the matching page type. Each caricaconfigurazione_* method
' stops the background timer first. It then sends the page's form commands from funzioni_form,
' followed by its own function commands. Finally it starts timer_letturaparametri when repeating
' commands exist, or restarts the background timer otherwise. The methods share ds_configurazione,
' ds_comandi, dt_funzione_incorso, dt_rispostaform and dt_ripetitivi, and they leave RowFilter set
' on the DefaultViews they filter.
Imports System.IO.Ports
Imports System.Threading
Imports NCalc
Imports System.ComponentModel 'backgroundworker
Imports System.Data
Imports System.Runtime.InteropServices 'https://support.microsoft.com/kb/178456
Imports zenrovex.pagine

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one flat button per distinct nomepagina/pagina pair to pn_pagine_pulsanti, replacing
    ''' any buttons from an earlier call; nothing is added while ds_configurazione has no tables.
    ''' </summary>
    Sub costruisci_schermata_pagine()
        Dim dtpagine As New DataTable
        Dim dtprefiltro As New DataTable
        Dim pwd As Integer = 0
        pn_pagine_pulsanti.Controls.Clear()
        If ds_configurazione.Tables.Count > 0 Then
            ' ToTable with distinct True collapses rows sharing both nomepagina and pagina. It
            ' reads through DefaultView, so a RowFilter left on funzioni_base by a
            ' caricaconfigurazione_* method also limits which pages get a button.
            dtprefiltro = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable("funzione_base", True, "nomepagina", "pagina")
            ' The value depends on the page count: with 3 pages it is 1300 - 2*250 = 800, halved
            ' to 400.
            pwd = 1300 - ((dtprefiltro.Rows.Count - 1) * 250)
            pwd = (pwd / 2)

            Dim contarighe As Int32 = 0
            For Each row As DataRow In dtprefiltro.Rows
                Dim newButton As Button = New Button()
                Dim dimencion As New Size

                newButton.FlatStyle = FlatStyle.Flat
                newButton.Font = New Font("Arial Narrow", 12.75, FontStyle.Bold)
                newButton.BackColor = Color.FromArgb(159, 202, 197)
                newButton.ForeColor = Color.White
                newButton.TextAlign = ContentAlignment.MiddleCenter
                ' clickpagina recovers the page name and number by splitting this name on the
                ' underscore, so it relies on nomepagina containing no underscore.
                newButton.Name = "bt_" & row("nomepagina").ToString & "_" & row("pagina")
                newButton.Height = 44
                ' Only the caption changes to INFO ECU; the Name still carries IDENTIFICAZIONE,
                ' which clickpagina handles.
                newButton.Text = If(row("nomepagina").ToString = "IDENTIFICAZIONE", "INFO ECU", row("nomepagina").ToString)
                ' Width comes from setWidth on the caption, so it follows the shown text rather
                ' than the page name.
                newButton.Width = setWidth(newButton.Text)
                ' Every button shares this handler, which tells them apart by Name only.
                AddHandler newButton.Click, AddressOf clickpagina
                pn_pagine_pulsanti.Controls.Add(newButton)
            Next

        End If

    End Sub


    ''' <summary>
    ''' Example: bt_PARAMETRI_2 becomes PARAMETRI_2, splits into PARAMETRI and 2, sets id_pagina to
    ''' 2 and calls set_pagine_Strumento(PAGINA_PARAMETRI). A page name not listed below still
    ''' updates id_pagina but changes neither page nor colour.
    ''' </summary>
    Private Sub clickpagina(ByVal sender As Object, ByVal e As EventArgs)
        Dim newButton As Button
        Dim nomePulsante As String = ""
        ' The assignment assumes the sender is a Button, which holds because only
        ' costruisci_schermata_pagine attaches this handler here.
        newButton = sender
        nomePulsante = newButton.Name.Replace("bt_", "")
        Dim parti_nome As String() = Split(nomePulsante, "_")

        ' caricaconfigurazione_configurazioni filters by id_pagina, so it sees the number from the
        ' most recent click.
        id_pagina = parti_nome(1)
        ' Matching uses the upper-cased name, so mixed-case nomepagina values still select a page;
        ' every listed case recolours the clicked button orange.
        Select Case parti_nome(0).ToString.ToUpper
            Case "IDENTIFICAZIONE"
                set_pagine_Strumento(tipo_pagina.PAGINA_INFOECU)
                newButton.BackColor = Color.FromArgb(255, 197, 99)
            Case "INFO ECU"
                set_pagine_Strumento(tipo_pagina.PAGINA_INFOECU)
                newButton.BackColor = Color.FromArgb(255, 197, 99)
            Case "PARAMETRI"
                set_pagine_Strumento(tipo_pagina.PAGINA_PARAMETRI)
                newButton.BackColor = Color.FromArgb(255, 197, 99)
            Case "VALES"
                set_pagine_Strumento(tipo_pagina.PAGINA_VALES)
                newButton.BackColor = Color.FromArgb(255, 197, 99)
            Case "SIMULAZIONE"
                set_pagine_Strumento(tipo_pagina.PAGINA_SIMULA)
                newButton.BackColor = Color.FromArgb(255, 197, 99)
            Case "ERRORI"
                set_pagine_Strumento(tipo_pagina.PAGINA_ERRORI)
                newButton.BackColor = Color.FromArgb(255, 197, 99)
            Case "ATTUATORI"
                newButton.BackColor = Color.FromArgb(255, 197, 99)
                set_pagine_Strumento(tipo_pagina.PAGINA_ATTUATORI)
            Case "CONFIGURAZIONI"
                set_pagine_Strumento(tipo_pagina.PAGINA_CONFIGURAZIONI)
                newButton.BackColor = Color.FromArgb(255, 197, 99)
        End Select
    End Sub


    ''' <summary>
    ''' Reads the identification page: one grid row per base function of the Identificazione page,
    ''' with its decoded reply placed in the added valore column.
    ''' </summary>
    Sub caricaconfigurazione_infoecu()
        Dim comando As String
        ' The background timer stays off for the whole load and is restarted, or replaced by
        ' timer_letturaparametri, at the end.
        disattiva_background(timer_background, Nothing)
        gv_listainfoecu.Height = 375

        Dim dtformComandi As New DataTable
        Dim dtforminstring As New DataTable
        ' ds_comandi is rebuilt from scratch, so get_comandiripetitivi later scans only the
        ' commands built for this page.
        ds_comandi.Tables.Clear()

        ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "nomepagina='Identificazione'"
        dt_funzione_incorso = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable
        ' The primary key on id lets Rows.Find below locate each function's base row; valore is
        ' added to this copy only, not to funzioni_base.
        dt_funzione_incorso.PrimaryKey = New DataColumn() {(dt_funzione_incorso.Columns("id"))}
        dt_funzione_incorso.Columns.Add("valore")

        ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "nomepagina='identificazione'"

        Dim dtrisposta As New DataTable
        ds_configurazione.Tables("funzioni_form").DefaultView.RowFilter = "identificazione=1"
        For Each riga_form As DataRow In ds_configurazione.Tables("funzioni_form").DefaultView.ToTable.Rows
            'copia la funzione dalla tabella delle configurazioni al datatable temporaneo
            ds_comandi.Tables.Add(get_costruiscicomandi(riga_form("funzione"), ds_configurazione))
            ' Form commands go out before the per-function ones; only the last form reply survives
            ' in dt_rispostaform, and applica_regole receives it for every function below.
            dt_rispostaform = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
        Next
        For Each riga As DataRow In ds_configurazione.Tables("funzioni_identificazione").Rows
            'copia la funzione dalla tabella delle configurazioni al datatable temporaneo
            ds_comandi.Tables.Add(get_costruiscicomandi(riga("funzione"), ds_configurazione))
            Try
                comando = riga("funzione")
                dtrisposta = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
                ' Only the last row of the reply table is used. An empty reply makes Last throw,
                ' and the Catch then stores the exception message as the displayed value.
                Dim drrisposta As DataRow = dtrisposta.AsEnumerable.Last
                ' The raw reply is first cleaned with the funzioni_comandi_bonifica rows for this
                ' command; applica_regole then turns the cleaned text into the shown value, with
                ' access to all commands built so far and the form reply.
                comando = pulisci_stringa_risposta(drrisposta("comando_id"), riga("funzione"), ds_configurazione.Tables("funzioni_comandi_bonifica"), drrisposta("risposta").ToString)
                comando = applica_regole(comando, ds_configurazione, riga("funzione"), drrisposta("comando_id"), drrisposta("risposta").ToString, ds_comandi, Nothing, dtrisposta, dt_rispostaform)
                ' Functions flagged check_identificativi also pass their value to
                ' trova_identificativo, which receives gv_listainfoecu and
                ' lb_identificazione_impianto.
                If riga("check_identificativi") = True Then
                    trova_identificativo(comando, gv_listainfoecu, lb_identificazione_impianto)
                End If
            Catch ex As Exception
                comando = ex.Message
            End Try
            'trova il valore corrispondenfte nella rispostae lo pianta nella riga corrispondente alla funzione.
            dt_funzione_incorso.Rows.Find(get_funzioneTofunzionebase(riga("funzione").ToString, ds_configurazione.Tables("rel_funzione_funzionebase")))("valore") = comando
        Next

        gv_listainfoecu.DataSource = dt_funzione_incorso

        'avvia il timer  se metteva la funzione in automatico
        dt_ripetitivi.Reset()

        'cerca le funzioni che possono essere ripetitive
        dt_ripetitivi = get_comandiripetitivi(ds_comandi)

        ' Repeating commands are polled by timer_letturaparametri at the interval from
        ' get_maxtimeout; otherwise a background function is generated and the background timer
        ' restarted, both through Me.Invoke so the timers are handled on the UI thread.
        If dt_ripetitivi.Rows.Count > 0 Then
            Me.Invoke(New UiCallback(Sub()
                                         timer_letturaparametri.Interval = get_maxtimeout(dt_ripetitivi)

                                         timer_letturaparametri.Start()
                                     End Sub))
        Else
            Me.Invoke(New UiCallback(Sub()
                                         genera_funzione_background()
                                         attiva_background(timeout_background, timer_background, Nothing)

                                     End Sub))
        End If


        ' poweron is set only after every identification function has been processed; an exception
        ' from the Find above leaves it unchanged.
        poweron = True
    End Sub

    ''' <summary>
    ''' Reads the Parametri page into gv_listaparametri. Its commands are kept in the local
    ''' dsparametri, so ds_comandi and dt_ripetitivi are untouched and the background timer is
    ''' restarted unconditionally.
    ''' </summary>
    Sub caricaconfigurazione_parametri()


        disattiva_background(timer_background, Nothing)
        funzioniattive.Clear()
        Dim funzioniattive_pagini As New ArrayList
        Dim dsmisto As New DataSet
        Dim valore_parametro As String = ""

        ' dsmisto refers to the same DataSet object as ds_configurazione, not a copy, so both
        ' names read the same tables below.
        dsmisto = ds_configurazione

        Dim dtformComandi As New DataTable
        Dim dtforminstring As New DataTable
        Dim dsparametri As New DataSet
        Dim dtrisposta As New DataTable

        ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "nomepagina='Parametri'"
        dt_funzione_incorso = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable



        dt_funzione_incorso.PrimaryKey = New DataColumn() {(dt_funzione_incorso.Columns("id"))}


        dt_funzione_incorso.Columns.Add("valore")
        ' attiva_tds is a Boolean column whose rows start at False; this method never sets it.
        dt_funzione_incorso.Columns.Add("attiva_tds", GetType(Boolean)).DefaultValue = False
        ' The grid is bound before any value is read; each valore written below updates the bound
        ' table in place.
        gv_listaparametri.DataSource = dt_funzione_incorso
        ds_configurazione.Tables("funzioni_form").DefaultView.RowFilter = "Parametri=1"
        For Each riga_form As DataRow In ds_configurazione.Tables("funzioni_form").DefaultView.ToTable.Rows
            'copia la funzione dalla tabella delle configurazioni al datatable temporaneo
            dsparametri.Tables.Add(get_costruiscicomandi(riga_form("funzione"), ds_configurazione))
            dt_rispostaform = invia_comandi(SerialPort1, dsparametri.Tables(dsparametri.Tables.Count - 1))
        Next
        ' A failing command or an empty reply shows an error for its parameter only; the others
        ' are still read and the background timer is restarted.
        For Each rigafunzione As DataRow In dsmisto.Tables("funzioni_parametri").Rows

            Try
                dsparametri.Tables.Add(get_costruiscicomandi(rigafunzione("funzione"), dsmisto))
                valore_parametro = rigafunzione("funzione")
                dtrisposta = invia_comandi(SerialPort1, dsparametri.Tables(dsparametri.Tables.Count - 1))
                Dim drrisposta As DataRow = dtrisposta.AsEnumerable.Last

                valore_parametro = pulisci_stringa_risposta(drrisposta("comando_id"), rigafunzione("funzione"), dsmisto.Tables("funzioni_comandi_bonifica"), drrisposta("risposta").ToString)
                valore_parametro = applica_regole(valore_parametro, ds_configurazione, rigafunzione("funzione"), drrisposta("comando_id"), drrisposta("risposta").ToString, dsparametri, Nothing, dtrisposta, dt_rispostaform)
            Catch ex As Exception
                ' The exception text is discarded here and the fixed marker ERROR - is shown
                ' instead.
                valore_parametro = "ERROR - "
            End Try
            'trova il valore corrispondenfte nella rispostae lo pianta nella riga corrispondente alla funzione.
            dt_funzione_incorso.Rows.Find(get_funzioneTofunzionebase(rigafunzione("funzione"), dsmisto.Tables("rel_funzione_funzionebase")))("valore") = valore_parametro
        Next

        attiva_background(timeout_background, timer_background, Nothing)

    End Sub
    ''' <summary>
    ''' Builds one button per error function in pn_pannelloerrori_pulsanti, then reads the stored
    ''' faults with the function whose output is 3 and hands the cleaned reply to trova_guasti.
    ''' </summary>
    Sub caricaconfigurazione_errori()

        disattiva_background(timer_background, Nothing)

        Dim dtimpostativalori As New DataTable
        Dim dtformAdd_del_Errori As New DataTable
        Dim dtrisposta As New DataTable
        Dim dsECU_Cancella_errori As New DataSet
        Dim dtECU_Cancella_errori As New DataTable
        Dim risposta = ""
        Dim btn As New Button

        Dim dt_funzioni_errori As DataTable = ds_configurazione.Tables("funzioni_errori")
        Dim id_elimina_errori As String = "0"
        pn_pannelloerrori_pulsanti.Controls.Clear()
        For Each riga_errore As DataRow In dt_funzioni_errori.Rows
            AddNewButton(riga_errore("nome_funzionebase"), riga_errore("funzione_base"), pn_pannelloerrori_pulsanti, Me.Location)
            ' Output value 3 marks the function used for the fault read; if several rows carry it
            ' the last one wins, and the initial 0 means none was found.
            If riga_errore("output").ToString = "3" Then
                id_elimina_errori = riga_errore("funzione")
            End If

        Next
        'ESTRAZIONE FUNZIONI FORM ERRORI E CANCELLAZIONE ERRORI
        ds_configurazione.Tables("funzioni_form").DefaultView.RowFilter = "errori=1"
        ' The errori=1 form commands are sent before the fault read; their replies are kept only
        ' in dtimpostativalori.
        For Each riga_form As DataRow In ds_configurazione.Tables("funzioni_form").DefaultView.ToTable.Rows
            dsECU_Cancella_errori.Tables.Add(get_costruiscicomandi(riga_form("funzione"), ds_configurazione))
            dtimpostativalori = invia_comandi(SerialPort1, dsECU_Cancella_errori.Tables(dsECU_Cancella_errori.Tables.Count - 1))
        Next
        If id_elimina_errori.ToString <> "0" Then
            dtformAdd_del_Errori = get_costruiscicomandi(id_elimina_errori, ds_configurazione)
            dt_funzioni_errori = ds_configurazione.Tables("funzioni_errori")
            ' No Try guards this block, so a send failure or an empty reply (Last on no rows)
            ' leaves the method before the background timer is restarted.
            dtrisposta = invia_comandi(SerialPort1, dtformAdd_del_Errori)
            Dim drrisposta As DataRow = dtrisposta.AsEnumerable.Last
            ' The log line is tab-separated: function name, command sent and raw reply, under the
            ' LETTURA ERRORI heading.
            Scrivi_log(Current_log, get_nomefunzione(id_elimina_errori) & vbTab & drrisposta("comando") & vbTab & drrisposta("risposta") & vbTab, "LETTURA ERRORI")
            risposta = pulisci_stringa_risposta(drrisposta("comando_id"), id_elimina_errori, ds_configurazione.Tables("funzioni_comandi_bonifica"), drrisposta("risposta").ToString)

            trova_guasti(risposta)

            ' The error grid is shown only when check_acqusitataonly returns True for this base
            ' function.
            gv_listaerrori.Visible = check_acqusitataonly(get_funzioneTofunzionebase(id_elimina_errori, ds_configurazione.Tables("rel_funzione_funzionebase")))

        End If
        ' The restart runs through Me.Invoke whether or not a fault function was found.
        Me.Invoke(New UiCallback(Sub()
                                     attiva_background(timeout_background, timer_background, Nothing)
                                 End Sub))





    End Sub

    ''' <summary>
    ''' Loads the Simulazione page: its base functions become rows of gv_paginasimulazioni_pulsanti,
    ''' the form and simulation commands are sent once, and any repeating commands among them are
    ''' polled by timer_letturaparametri.
    ''' </summary>
    Sub caricaconfigurazione_simulazione()

        disattiva_background(timer_background, Nothing)

        Dim dtformcreapagina As DataTable
        Dim dv4 As DataView
        Dim dv5 As New DataView
        Dim dtrisposta As New DataTable
        Dim id_funzione As String


        ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "nomepagina='Simulazione'"
        dtformcreapagina = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable
        dv4 = dtformcreapagina.DefaultView
        ' With AutoGenerateColumns off, the grid shows only columns already defined on it.
        gv_paginasimulazioni_pulsanti.AutoGenerateColumns = False
        gv_paginasimulazioni_pulsanti.ClearSelection()
        gv_paginasimulazioni_pulsanti.DataSource = dv4.ToTable()

        ds_comandi.Tables.Clear()
        ' Reset drops rows and columns alike, so the Merge below rebuilds dt_ripetitivi with the
        ' schema returned by get_comandiripetitivi.
        dt_ripetitivi.Reset()
        ds_configurazione.Tables("funzioni_form").DefaultView.RowFilter = "Simulazione=1"
        For Each riga_form As DataRow In ds_configurazione.Tables("funzioni_form").DefaultView.ToTable.Rows
            'copia la funzione dalla tabella delle configurazioni al datatable temporaneo
            ds_comandi.Tables.Add(get_costruiscicomandi(riga_form("funzione"), ds_configurazione))
            dt_rispostaform = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
        Next
        'avvia la simulazione
        For Each riga As DataRow In ds_configurazione.Tables("funzioni_simulazione").Rows
            ' Building runs outside the Try, so a failure here ends the loop, whereas a failing
            ' send only moves on to the next function.
            ds_comandi.Tables.Add(get_costruiscicomandi(riga("funzione"), ds_configurazione))
            Try
                id_funzione = debug_id_funzione
                dtrisposta = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
            Catch ex As Exception
                id_funzione = ex.Message
            End Try

        Next
        'avvia il timer  se metteva la funzione in automatico
        dt_ripetitivi.Merge(get_comandiripetitivi(ds_comandi))

        If dt_ripetitivi.Rows.Count > 0 Then
            ' The interval is not recomputed here, so the timer keeps the last Interval set, and
            ' it is started without Me.Invoke.
            timer_letturaparametri.Start()
        Else
            Me.Invoke(New UiCallback(Sub()
                                         attiva_background(timeout_background, timer_background, Nothing)
                                     End Sub))

        End If

    End Sub

    ''' <summary>
    ''' Follows the simulation flow, but base functions and form commands are chosen by the page
    ''' number id_pagina, set by clickpagina, instead of by page name.
    ''' </summary>
    Sub caricaconfigurazione_configurazioni()

        disattiva_background(timer_background, Nothing)

        Dim dtformcreapagina As DataTable
        Dim dv4 As DataView
        Dim dv5 As New DataView
        Dim dtrisposta As New DataTable
        Dim id_funzione As String


        ' id_pagina is concatenated into the filter expression, so a click on bt_X_2 yields
        ' pagina=2.
        ds_configurazione.Tables("funzioni_base").DefaultView.RowFilter = "pagina=" & id_pagina
        dtformcreapagina = ds_configurazione.Tables("funzioni_base").DefaultView.ToTable
        dv4 = dtformcreapagina.DefaultView
        gv_paginaconfigurazioni_pulsanti.AutoGenerateColumns = False
        gv_paginaconfigurazioni_pulsanti.ClearSelection()
        gv_paginaconfigurazioni_pulsanti.DataSource = dv4.ToTable()

        ds_comandi.Tables.Clear()
        ds_configurazione.Tables("funzioni_form").DefaultView.RowFilter = "pagina=" & id_pagina
        For Each riga_form As DataRow In ds_configurazione.Tables("funzioni_form").DefaultView.ToTable.Rows
            'copia la funzione dalla tabella delle configurazioni al datatable temporaneo
            ds_comandi.Tables.Add(get_costruiscicomandi(riga_form("funzione"), ds_configurazione))
            dt_rispostaform = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
        Next
        ' Function commands come from the whole funzioni_configurazioni table, unfiltered by page,
        ' while the form commands above are filtered by id_pagina.
        For Each riga As DataRow In ds_configurazione.Tables("funzioni_configurazioni").Rows
            ds_comandi.Tables.Add(get_costruiscicomandi(riga("funzione"), ds_configurazione))
            Try
                id_funzione = debug_id_funzione

                dtrisposta = invia_comandi(SerialPort1, ds_comandi.Tables(ds_comandi.Tables.Count - 1))
            Catch ex As Exception
                id_funzione = ex.Message
            End Try

        Next
        'avvia il timer  se metteva la funzione in automatico
        dt_ripetitivi.Reset()
        ' After Reset and Merge, dt_ripetitivi holds only the repeating commands found in this
        ' page's ds_comandi, with their schema.
        dt_ripetitivi.Merge(get_comandiripetitivi(ds_comandi))

        If dt_ripetitivi.Rows.Count > 0 Then
            timer_letturaparametri.Start()
        Else
            Me.Invoke(New UiCallback(Sub()
                                         attiva_background(timeout_background, timer_background, Nothing)
                                     End Sub))

        End If

    End Sub

End Class
