' Drives the main window's navigation: every screen is a panel on this one form, and switching
' means hiding a fixed list of panels and showing one. set_panel_navigazione is the central step:
' it calls disabilita_timers_Strumento, shows a loading overlay, records the target in
' variabili.panel_current, shows and fills the target panel, stores in panel_precedente the panel
' the back button returns to, and then hides the overlay. Inside the instrument, cart and user
' panels, set_pagine_Strumento, set_pagine_carrello and set_pagine_pannelloutente switch sub-pages
' with the same hide-all-then-show-one pattern, and set_pagine_Strumento also tracks
' variabili.pagina_current. Button handlers pick a target value and call these routines, while the
' rest of the code rounds button corners and owner-draws two lists.
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Dim _comboIndex As Int32 = 0
    Dim dt_connettori As New DataTable

    ''' <summary>
    ''' InitializeComponent must run here so the designer-created panels, grids and buttons exist
    ''' before the Load and Shown handlers touch them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "EventiForm"
    ''' <summary>
    ''' Application.Exit closes every open form and ends the message loop, so the whole program
    ''' exits, not only this window.
    ''' </summary>
    Private Sub bt_master_chiudi_Click(sender As System.Object, e As System.EventArgs) Handles bt_master_chiudi.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Clips the button to a rounded rectangle by building a closed path and setting it as the
    ''' button's Region, so painting and clicks outside the outline are cut off. gradoangolo is the
    ''' side of the square that bounds each corner arc, so the corner radius is half of it. For
    ''' example, with a 100x40 button and 10, the arcs sit in the squares at (0,0), (90,0), (90,30)
    ''' and (0,30), joined by straight edges along the sides. The path uses the current Width and
    ''' Height, so call this only after the button has its final size.
    ''' </summary>
    Private Sub roundbutton(ByRef bt As Button, gradoangolo As Integer)
        Dim gphButton As New System.Drawing.Drawing2D.GraphicsPath
        gphButton.StartFigure()
        gphButton.AddArc(New Rectangle(0, 0, gradoangolo, gradoangolo), 180, 90)
        gphButton.AddLine(gradoangolo, 0, bt.Width - gradoangolo, 0)
        gphButton.AddArc(New Rectangle(bt.Width - gradoangolo, 0, gradoangolo, gradoangolo), -90, 90)
        gphButton.AddLine(bt.Width, gradoangolo, bt.Width, bt.Height - gradoangolo)
        gphButton.AddArc(New Rectangle(bt.Width - gradoangolo, bt.Height - gradoangolo, gradoangolo, gradoangolo), 0, 90)
        gphButton.AddLine(bt.Width - gradoangolo, bt.Height, gradoangolo, bt.Height)
        gphButton.AddArc(New Rectangle(0, bt.Height - gradoangolo, gradoangolo, gradoangolo), 90, 90)
        gphButton.CloseFigure()
        ' Turns off the flat-style border, which the rounded region would otherwise cut off at the
        ' corners.
        bt.FlatAppearance.BorderSize = 0
        bt.Region = New Region(gphButton)
    End Sub

    ''' <summary>
    ''' Me.Controls holds only the form's direct children, so buttons placed inside panels are not
    ''' rounded by this loop.
    ''' </summary>
    Private Sub configurazione_grafica_form()
        For Each c As Control In Me.Controls
            If TypeOf c Is Button Then
                Dim bt As Button
                bt = DirectCast(c, Button)
                Call roundbutton(bt, 10)
            End If
        Next
    End Sub

#End Region

#Region "Funzioni"
    ''' <summary>
    ''' Only SELEZIONA_HOMESTURMENTO does any work; the other two cases are empty and any other
    ''' value matches no case, so the grids are left as they were.
    ''' </summary>
    Private Sub carica_scheda(tipo As tipo_panel)
        Select Case tipo
            Case generale.tipo_panel.SELEZIOANA_AUTO

            Case generale.tipo_panel.SELEZIONA_HOMESTURMENTO
                ' Creazione DataTable in Memoria
                Dim dt As New DataTable
                With dt
                    ' Columns.Add with only a name creates a String column, but setting
                    ' AutoIncrement switches it to Int32, so the rows get ids 0, 1, 2 and so on.
                    ' The other four columns stay strings, and the True in attivo is stored as the
                    ' text "True".
                    .Columns.Add("id").AutoIncrement = True
                    .Columns.Add("attivo")
                    .Columns.Add("Parametro")
                    .Columns.Add("Valore")
                    .Columns.Add("unita")
                End With
                Dim dc_riga As DataRow
                ' 0 To 20 is inclusive, so the table holds 21 rows that all carry the same text.
                For i As Int32 = 0 To 20
                    dc_riga = dt.NewRow
                    With dc_riga
                        .Item("attivo") = True
                        .Item("Parametro") = "Paramentro"
                        .Item("Valore") = "Valore"
                        .Item("unita") = "Unità"
                    End With
                    dt.Rows.Add(dc_riga)
                Next
                ''INFOECU
                gv_listainfoecu.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                ' With AutoGenerateColumns off, the grid shows only the columns already defined on
                ' it, and a table column appears only where a grid column's DataPropertyName names
                ' it.
                gv_listainfoecu.AutoGenerateColumns = False
                ' The same DataTable instance is bound to all five grids, so they share their rows
                ' and a change made through one grid appears in the others.
                gv_listainfoecu.DataSource = dt
                '' PAGINA PARAMETRI
                gv_listaparametri.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                gv_listaparametri.AutoGenerateColumns = False
                gv_listaparametri.DataSource = dt
                '' PAGINA ERRORI
                gv_listaerrori.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                gv_listaerrori.AutoGenerateColumns = False
                gv_listaerrori.DataSource = dt
                ' PANNELLO TICKET
                '' pagietta taccuino
                gv_paginaerrori_parametri.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                gv_paginaerrori_parametri.AutoGenerateColumns = False
                gv_paginaerrori_parametri.DataSource = dt
                'pagina allegati
                gv_pannellotciket_elencofile.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                gv_pannellotciket_elencofile.AutoGenerateColumns = False
                gv_pannellotciket_elencofile.DataSource = dt
            Case generale.tipo_panel.SELEZIONA_MAIN

        End Select
    End Sub

    ''' <summary>
    ''' Derives the back target from variabili.panel_current along the fixed chain MAIN, STRUMENTO,
    ''' AUTO, HOMESTRUMENTO and hides the back button only on MAIN. Any other panel leaves both the
    ''' button and panel_precedente unchanged. Unlike set_panel_navigazione, the AUTO case here
    ''' always points back to STRUMENTO, whatever variabili.tipo_servizio holds.
    ''' </summary>
    Public Sub set_pulsanti_navigazione()
        Select Case variabili.panel_current
            Case generale.tipo_panel.SELEZIONA_MAIN
                bt_master_indietro.Visible = False
            Case generale.tipo_panel.SELEZIONA_STRUMENTO
                bt_master_indietro.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIONA_MAIN
            Case generale.tipo_panel.SELEZIOANA_AUTO
                bt_master_indietro.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIONA_STRUMENTO
            Case generale.tipo_panel.SELEZIONA_HOMESTURMENTO
                bt_master_indietro.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIOANA_AUTO
        End Select
    End Sub

    ''' <summary>
    ''' Every panel switch goes through this routine. It is Shared, so it reaches the controls
    ''' through MainForm's default instance rather than through Me.
    ''' </summary>
    Public Shared Sub set_panel_navigazione(panel_attivo As tipo_panel)
        ' These are the 13 panels hidden before the target is shown. A new top-level panel must be
        ' added here, or it stays visible underneath the next one. No case below ever shows
        ' pn_backgroun_pulsanti_servizi again.
        Dim controls As New List(Of Control)
        controls.Add(MainForm.pn_main)
        controls.Add(MainForm.pn_selezione_strumento)
        controls.Add(MainForm.pn_seleziona_auto)
        controls.Add(MainForm.pn_home_strumento)
        controls.Add(MainForm.pn_backgroun_pulsanti_servizi)
        controls.Add(MainForm.pn_assistenza)
        controls.Add(MainForm.pn_pannelloutente)
        controls.Add(MainForm.pn_prodotti)
        controls.Add(MainForm.pn_ticket)
        controls.Add(MainForm.pn_loading)
        controls.Add(MainForm.pn_seleziona_scheda)
        controls.Add(MainForm.pn_displayscheda)
        controls.Add(MainForm.pn_carrello)
        'spegni tutti i controls
        For i As Int32 = 0 To controls.Count - 1
            Dim pn As Panel
            ' The list is typed Control, so this line is an implicit cast: any entry that is not a
            ' Panel throws InvalidCastException.
            pn = controls(i)
            pn.Visible = False
        Next
        'Fine spegni tutti i controls
        Call disabilita_timers_Strumento()
        ' The overlay goes up only after the other panels are hidden, and it stays up while the
        ' loader routines below run.
        Call attiva_loading()
        ' The current panel is recorded before the loaders run, so any code they call that reads
        ' variabili.panel_current already sees the new panel.
        variabili.panel_current = panel_attivo
        ' Each case shows its panel, runs that panel's loader if it has one, and sets
        ' panel_precedente for the back button. LOADING and CARRELLO leave panel_precedente as it
        ' was, and an unmatched value leaves every listed panel hidden.
        Select Case panel_attivo
            Case tipo_panel.SELEZIONA_MAIN
                MainForm.pn_main.Visible = True
            Case tipo_panel.SELEZIONA_STRUMENTO
                MainForm.pn_selezione_strumento.Visible = True
                Call MainForm.carica_pannello_strumento()

                panel_precedente = generale.tipo_panel.SELEZIONA_MAIN
            Case tipo_panel.SELEZIOANA_AUTO
                MainForm.pn_seleziona_auto.Visible = True
                Call MainForm.carica_pannello_selezionaauto()
                ' The back target from car selection depends on how the user arrived: with
                ' tipo_servizio STRUMENTI it is instrument selection; otherwise, as in the ticket
                ' flow, it is the assistance panel.
                If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then
                    panel_precedente = generale.tipo_panel.SELEZIONA_STRUMENTO
                Else
                    ' panel_precedente still holds the value from the previous switch at this
                    ' point. It equals SELEZIOANA_AUTO when the user comes back from HOMESTRUMENTO
                    ' or SCHEDE, because both set it so. For example, pressing back on SCHEDE
                    ' calls this routine with AUTO, the test is true, and stato_selezionaauto
                    ' becomes 3 before panel_precedente is overwritten.
                    If panel_precedente = tipo_panel.SELEZIOANA_AUTO Then
                        variabili.stato_selezionaauto = 3
                    End If
                    panel_precedente = generale.tipo_panel.SELEZIONA_ASSISTENZA
                End If
            Case tipo_panel.SELEZIONA_HOMESTURMENTO

                ' The order matters: the panel loader runs first, then the grids are filled, and
                ' only then does set_pagine_Strumento open the INFOECU page on top of them.
                Call MainForm.carica_pannello_homestrumento()
                MainForm.pn_home_strumento.Visible = True
                Call MainForm.carica_scheda(tipo_panel.SELEZIONA_HOMESTURMENTO)
                Call MainForm.set_pagine_Strumento(tipo_pagina.PAGINA_INFOECU)
                panel_precedente = generale.tipo_panel.SELEZIOANA_AUTO
            Case tipo_panel.SELEZIONA_ASSISTENZA
                MainForm.pn_assistenza.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIONA_MAIN
            Case tipo_panel.SELEZIONA_PRODOTTI
                MainForm.pn_prodotti.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIONA_MAIN
            Case tipo_panel.SELEZIONA_TICKET
                Call MainForm.carica_pannello_ticket()
                MainForm.pn_ticket.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIONA_MAIN
            Case tipo_panel.SELEZIONA_PANNELLOUTENTE
                MainForm.pn_pannelloutente.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIONA_MAIN
            Case tipo_panel.SELEZIONA_SCHEDE
                Call MainForm.carica_pannello_selezionaschede()
                MainForm.pn_seleziona_scheda.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIOANA_AUTO
            Case tipo_panel.SELEZIONA_DISPLAYSCHEDA
                Call MainForm.carica_pannello_displayscheda()
                MainForm.pn_displayscheda.Visible = True
                panel_precedente = generale.tipo_panel.SELEZIONA_SCHEDE
            Case tipo_panel.SELEZIONA_LOADING
                MainForm.pn_loading.Visible = True
            Case tipo_panel.SELEZIONA_CARRELLO
                Call MainForm.carica_carrello()
                ' Calls the Shared page switcher directly, so entering the cart always opens the
                ' product list page rather than the page the user last saw.
                set_pagine_carrello(tipo_pagina_Carrello.PAGINA_LISTAPRODOTTI)
                MainForm.pn_carrello.Visible = True
            Case Else

        End Select
        ' Every path through the Select reaches this line, so the overlay from attiva_loading is
        ' always removed at the end.
        Call disattiva_loading()
    End Sub

    ''' <summary>
    ''' BringToFront lifts the overlay above its sibling panels so it covers them. Thread.Sleep then
    ''' blocks the calling thread, which is the UI thread when this runs from a click handler, for
    ''' 500 ms, so each panel switch takes at least half a second.
    ''' </summary>
    Public Shared Sub attiva_loading()
        MainForm.pn_loading.BringToFront()
        MainForm.pn_loading.Visible = True
        Thread.Sleep(500)
    End Sub

    Public Shared Sub disattiva_loading()
        MainForm.pn_loading.Visible = False
    End Sub

    ''' <summary>
    ''' Hides both cart pages and then shows one. Only PAGINA_CARRELLO reloads its contents, after
    ''' the page is made visible; any other value leaves both pages hidden.
    ''' </summary>
    Public Shared Sub set_pagine_carrello(tipo_pagina_carrello As tipo_pagina_Carrello)
        Dim controls As New List(Of Control)
        controls.Add(MainForm.pn_carrello_listaprodotti)
        controls.Add(MainForm.pn_carrello_cart)
        'spegni pagine
        For i As Int32 = 0 To controls.Count - 1
            Dim pn As Panel
            pn = controls(i)
            pn.Visible = False
        Next
        Select Case tipo_pagina_carrello
            Case tipo_pagina_Carrello.PAGINA_LISTAPRODOTTI
                MainForm.pn_carrello_listaprodotti.Visible = True
            Case tipo_pagina_Carrello.PAGINA_CARRELLO
                MainForm.pn_carrello_cart.Visible = True
                Call carica_carrello_cart()
        End Select
    End Sub

    ''' <summary>
    ''' Hides all eight instrument pages and resets the colour of the page buttons. It then shows
    ''' the chosen page, updates variabili.pagina_current, clears data with
    ''' generale.Cancella_dt_ripetitivi, and runs that page's configuration loader. No button is
    ''' highlighted afterwards.
    ''' </summary>
    Private Sub set_pagine_Strumento(tipo_pagina As tipo_pagina)
        Dim controls As New List(Of Control)
        Dim buttons As New List(Of Control)
        Dim bt As New Button
        'Inizio aggiunta Pagine Strumento
        controls.Add(pn_pagina_infoecu)
        controls.Add(pn_pagine_parametri)
        controls.Add(pn_pagine_errori)
        controls.Add(pn_pagine_tarature)
        controls.Add(pn_pagine_simula)
        controls.Add(pn_pagine_vales)
        controls.Add(pn_pagine_configurazioni)
        controls.Add(pn_pagine_attuatori)
        'fine aggiunta Panel Strumento
        'Spegnimento panel
        For i As Int32 = 0 To controls.Count - 1
            Dim pn As Panel
            pn = controls(i)
            pn.Visible = False
        Next

        ' The loop variable is typed Button, so every child of pn_pagine_pulsanti must be a Button
        ' or the implicit cast throws.
        For Each bt In pn_pagine_pulsanti.Controls
            bt.BackColor = Color.FromArgb(159, 202, 197)
        Next

        Select Case tipo_pagina
            Case tipo_pagina.PAGINA_INFOECU
                pn_pagina_infoecu.Visible = True
                ' INFOECU needs no check for a previous SIMULA page, because its own loader is
                ' caricaconfigurazione_infoecu anyway.
                variabili.pagina_current = generale.tipo_pagina.PAGINA_INFOECU

                Call generale.Cancella_dt_ripetitivi()
                Call caricaconfigurazione_infoecu()

            Case tipo_pagina.PAGINA_PARAMETRI
                pn_pagine_parametri.Visible = True

                ' Leaving the SIMULA page reloads the INFOECU configuration first. The test reads
                ' pagina_current before it is overwritten, so it must stay above the assignment.
                ' From SIMULA to ERRORI, the test is true, the INFOECU configuration loads, then
                ' pagina_current becomes ERRORI and the error configuration loads. From PARAMETRI
                ' to ERRORI, the test is false.
                If variabili.pagina_current = generale.tipo_pagina.PAGINA_SIMULA Then
                    Call caricaconfigurazione_infoecu()
                End If
                variabili.pagina_current = generale.tipo_pagina.PAGINA_PARAMETRI
                Call generale.Cancella_dt_ripetitivi()
                Call caricaconfigurazione_parametri()

            Case tipo_pagina.PAGINA_ERRORI
                pn_pagine_errori.Visible = True

                If variabili.pagina_current = generale.tipo_pagina.PAGINA_SIMULA Then
                    Call caricaconfigurazione_infoecu()
                End If
                variabili.pagina_current = generale.tipo_pagina.PAGINA_ERRORI
                Call generale.Cancella_dt_ripetitivi()
                Call caricaconfigurazione_errori()

            Case tipo_pagina.PAGINA_TARATURE
                pn_pagine_tarature.Visible = True

                If variabili.pagina_current = generale.tipo_pagina.PAGINA_SIMULA Then
                    Call caricaconfigurazione_infoecu()
                End If
                ' TARATURE clears the data but has no page-specific loader after it.
                variabili.pagina_current = generale.tipo_pagina.PAGINA_TARATURE
                Call generale.Cancella_dt_ripetitivi()


            Case tipo_pagina.PAGINA_SIMULA
                pn_pagine_simula.Visible = True
                ' SIMULA sets pagina_current first, so the next page chosen sees SIMULA and
                ' reloads the INFOECU configuration.
                variabili.pagina_current = generale.tipo_pagina.PAGINA_SIMULA

                Call generale.Cancella_dt_ripetitivi()

                Call caricaconfigurazione_simulazione()

            Case tipo_pagina.PAGINA_VALES
                pn_pagine_vales.Visible = True
                If variabili.pagina_current = generale.tipo_pagina.PAGINA_SIMULA Then
                    Call caricaconfigurazione_infoecu()
                End If
                variabili.pagina_current = generale.tipo_pagina.PAGINA_VALES
                Call generale.Cancella_dt_ripetitivi()
                Call caricaconfigurazione_vales()

            Case tipo_pagina.PAGINA_CONFIGURAZIONI
                pn_pagine_configurazioni.Visible = True
                If variabili.pagina_current = generale.tipo_pagina.PAGINA_SIMULA Then
                    Call caricaconfigurazione_infoecu()
                End If
                variabili.pagina_current = generale.tipo_pagina.PAGINA_CONFIGURAZIONI
                Call generale.Cancella_dt_ripetitivi()
                Call caricaconfigurazione_configurazioni()

            Case tipo_pagina.PAGINA_ATTUATORI
                pn_pagine_attuatori.Visible = True
                If variabili.pagina_current = generale.tipo_pagina.PAGINA_SIMULA Then
                    Call caricaconfigurazione_infoecu()
                End If
                variabili.pagina_current = generale.tipo_pagina.PAGINA_ATTUATORI
                Call generale.Cancella_dt_ripetitivi()
                Call caricaconfigurazione_attuatori()
        End Select
    End Sub

    ''' <summary>
    ''' Switches the user-area pages. It hides the 11 pages, resets the 10 listed buttons to the
    ''' base teal, then shows one page and marks its button with the highlight colour (255, 197,
    ''' 99). Only some pages run a loader, and the prodotti page has no button in the list.
    ''' </summary>
    Private Sub set_pagine_pannelloutente(tipo_pannelloutente As tipo_pannelloutente)
        Dim controls As New List(Of Control)
        Dim buttons As New List(Of Control)
        controls.Add(pn_pannelloutente_datianagrafici)
        controls.Add(pn_pannelloutente_cambiopw)
        controls.Add(pn_pannelloutente_fatture)
        controls.Add(pn_pannelloutente_coupon)
        controls.Add(pn_pannelloutente_servizi)
        controls.Add(pn_pannelloutente_strumenti)
        controls.Add(pn_pannelloutente_ordini)
        controls.Add(pn_pannelloutente_download)
        controls.Add(pn_pannelloutente_prodotti)
        controls.Add(pn_pannelloutente_assistenza)
        controls.Add(pn_pannelloutente_formazione)
        buttons.Add(bt_pannelloutente_datianagrafici)
        buttons.Add(bt_pannelloutente_cambiopw)
        buttons.Add(bt_pannelloutente_fatture)
        buttons.Add(bt_pannelloutente_coupon)
        buttons.Add(bt_pannelloutente_servizi)
        buttons.Add(bt_pannelloutente_strumenti)
        buttons.Add(bt_pannelloutente_ordini)
        buttons.Add(bt_pannelloutente_download)
        buttons.Add(bt_pannelloutente_assistenza)
        buttons.Add(bt_pannelloutente_formazione)
        'Tutte le pagine off
        For i As Int32 = 0 To controls.Count - 1
            Dim pn As Panel
            pn = controls(i)
            pn.Visible = False
        Next

        'Libera tutti i bottoni
        For i As Int32 = 0 To buttons.Count - 1
            Dim bt As Button
            ' The list is typed Control, so this is an implicit cast to Button, and a non-Button
            ' entry would throw.
            bt = buttons(i)
            bt.BackColor = Color.FromArgb(159, 202, 197)
        Next
        Select Case tipo_pannelloutente
            Case tipo_pannelloutente.PANNELLOUTENTE_DATIANAGRAFICI
                pn_pannelloutente_datianagrafici.Visible = True
                bt_pannelloutente_datianagrafici.BackColor = Color.FromArgb(255, 197, 99)
                Call carica_pannelloutente_datianagrafici()
            Case tipo_pannelloutente.PANNELLOUTENTE_CAMBIOPW
                pn_pannelloutente_cambiopw.Visible = True
                bt_pannelloutente_cambiopw.BackColor = Color.FromArgb(255, 197, 99)
            Case tipo_pannelloutente.PANNELLOUTENTE_FATTURE
                pn_pannelloutente_fatture.Visible = True
                bt_pannelloutente_fatture.BackColor = Color.FromArgb(255, 197, 99)
                Call carica_pannelloutente_fatture()
            Case tipo_pannelloutente.PANNELLOUTENTE_COUPON
                pn_pannelloutente_coupon.Visible = True
                bt_pannelloutente_coupon.BackColor = Color.FromArgb(255, 197, 99)
                Call carica_pannelloutente_coupon()
            Case tipo_pannelloutente.PANNELLOUTENTE_SERVIZI
                pn_pannelloutente_servizi.Visible = True
                bt_pannelloutente_servizi.BackColor = Color.FromArgb(255, 197, 99)
                Call carica_pannelloutente_servizi()
            Case tipo_pannelloutente.PANNELLOUTENTE_STRUMENTI
                pn_pannelloutente_strumenti.Visible = True
                bt_pannelloutente_strumenti.BackColor = Color.FromArgb(255, 197, 99)
                Call carica_pannelloutente_strumenti()
            Case tipo_pannelloutente.PANNELLOUTENTE_ORDINI
                pn_pannelloutente_fatture.Visible = True
                bt_pannelloutente_ordini.BackColor = Color.FromArgb(255, 197, 99)
                Call carica_pannelloutente_ordini()
            Case tipo_pannelloutente.PANNELLOUTENTE_DOWNLOAD
                pn_pannelloutente_download.Visible = True
                bt_pannelloutente_download.BackColor = Color.FromArgb(255, 197, 99)
            Case tipo_pannelloutente.PANNELLOUTENTE_ASSISTENZA
                pn_pannelloutente_assistenza.Visible = True
                bt_pannelloutente_assistenza.BackColor = Color.FromArgb(255, 197, 99)
            Case tipo_pannelloutente.PANNELLOUTENTE_FORMAZIONE
                pn_pannelloutente_formazione.Visible = True
                bt_pannelloutente_formazione.BackColor = Color.FromArgb(255, 197, 99)
        End Select
    End Sub

#End Region

#Region "Zenrovex_Load"

    ''' <summary>
    ''' Fills the header labels from the user settings nome_cliente and user_id before the form is
    ''' first shown.
    ''' </summary>
    Private Sub main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lb_master_nomeutente.Text = My.Settings.nome_cliente
        lb_master_id_utente.Text = "ID: " & My.Settings.user_id
    End Sub

#End Region

#Region "Zenrovex_Paint"

    Private Sub main_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    End Sub


#End Region

#Region "Zenrovex_Shown"
    ''' <summary>
    ''' Shown fires after the first display, when layout is done, so the buttons are rounded at
    ''' their final size. Navigating to MAIN then hides every other listed panel.
    ''' </summary>
    Private Sub main_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Call configurazione_grafica_form()
        Call set_panel_navigazione(tipo_panel.SELEZIONA_MAIN)
    End Sub

    Private Sub bt_manin_strumenti_Click(sender As System.Object, e As System.EventArgs) Handles bt_manin_strumenti.Click
        Call set_panel_navigazione(tipo_panel.SELEZIONA_STRUMENTO)
    End Sub

    Private Sub bt_main_assistenza_Click(sender As System.Object, e As System.EventArgs) Handles bt_main_assistenza.Click
        Call set_panel_navigazione(tipo_panel.SELEZIONA_ASSISTENZA)
    End Sub

    ''' <summary>
    ''' The products button opens the cart panel (SELEZIONA_CARRELLO), whose first page is the
    ''' product list, not the SELEZIONA_PRODOTTI panel.
    ''' </summary>
    Private Sub bt_main_prodotti_Click(sender As System.Object, e As System.EventArgs) Handles bt_main_prodotti.Click
        Call set_panel_navigazione(tipo_panel.SELEZIONA_CARRELLO)
    End Sub
#End Region

#Region "Strumento"
    ''' <summary>
    ''' Owner-draws each car entry. Even indexes get a LightGray background and odd ones White, so
    ''' index 0 is gray, 1 white and 2 gray. The text starts at x 0 and 2 pixels below the row top.
    ''' On the selected row, the teal fill drawn last covers the earlier text, so the row ends as
    ''' teal with black text in e.Font.
    ''' </summary>
    Private Sub listview_elencoauto_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles listview_elencoauto.DrawItem
        ' An empty list is drawn with index -1: there is no item to draw.
        If e.Index < 0 Then Exit Sub
        Dim colore_selezione As New Color
        colore_selezione = Nothing
        colore_selezione = Color.FromArgb(159, 202, 197)
        If e.Index Mod 2 = 0 Then
            e.Graphics.FillRectangle(Brushes.LightGray, e.Bounds)
        Else
            e.Graphics.FillRectangle(Brushes.White, e.Bounds)
        End If

        ' Disegna il testo a seguire
        e.Graphics.DrawString(listview_elencoauto.Items(e.Index).ToString, e.Font, Brushes.Black, 0,
                              e.Bounds.Y + 2)

        '' EVIDENZA SELEZIONE
        If listview_elencoauto.SelectedIndex = e.Index Then
            e.Graphics.DrawString(listview_elencoauto.Items(e.Index).ToString, Me.Font, Brushes.White,
                      0, e.Bounds.Y + 2)
        Else
            e.Graphics.DrawString(listview_elencoauto.Items(e.Index).ToString, Me.Font, Brushes.Black,
          0, e.Bounds.Y + 2)
        End If

        ' Controlla se la voce corrente è selezionata'
        If listview_elencoauto.SelectedIndex = e.Index Then
            ' The brush is created per selected row and disposed right after the fill, so its GDI
            ' handle is not kept.
            Dim colore_rectangle = New System.Drawing.SolidBrush(colore_selezione)
            ' Disegna un rettangolo ad occupare l'intera voce
            e.Graphics.FillRectangle(colore_rectangle, e.Bounds)
            colore_rectangle.Dispose()

            ' Sovrascrive il testo sul rettangolo cambiando colore
            e.Graphics.DrawString(listview_elencoauto.Items(e.Index).ToString, e.Font, Brushes.Black, 0,
                                  e.Bounds.Y + 2)

        End If


    End Sub
    ''' <summary>
    ''' Uses the same alternating gray and white background as the car list and draws the row's nome
    ''' value in black, but gives the selected row no highlight.
    ''' </summary>
    Private Sub li_elencoschede_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles li_elencoschede.DrawItem
        Dim riga As DataRowView
        Dim colore_sfondo_ibra As New Color
        ' The items must be DataRowView objects from a source with a nome column, or the cast or
        ' the lookup throws. An empty list is drawn with index -1: there is no item to draw.
        If e.Index < 0 Then Exit Sub
        riga = CType(li_elencoschede.Items.Item(e.Index), DataRowView)

        colore_sfondo_ibra = Color.FromArgb(159, 202, 197)
        'setto sfondo corrente
        If (e.Index Mod 2 = 0) Then
            e.Graphics.FillRectangle(Brushes.LightGray, e.Bounds)

        Else
            e.Graphics.FillRectangle(Brushes.White, e.Bounds)
        End If
        'attivo colore Testo

        e.Graphics.DrawString(riga("nome").ToString, e.Font, Brushes.Black, 0,
                             e.Bounds.Y + 2)


    End Sub

    ''' <summary>
    ''' Each page button handler passes one page value to set_pagine_Strumento; it changes the page
    ''' inside the instrument panel, not the top-level panel.
    ''' </summary>
    Private Sub bt_infoecu_Click(sender As System.Object, e As System.EventArgs)
        Call set_pagine_Strumento(tipo_pagina.PAGINA_INFOECU)
    End Sub

    Private Sub bt_parametri_Click(sender As System.Object, e As System.EventArgs)
        Call set_pagine_Strumento(tipo_pagina.PAGINA_PARAMETRI)
    End Sub

    Private Sub bt_errori_Click(sender As System.Object, e As System.EventArgs)
        Call set_pagine_Strumento(tipo_pagina.PAGINA_ERRORI)
    End Sub

    Private Sub bt_tarature_Click(sender As System.Object, e As System.EventArgs)
        Call set_pagine_Strumento(tipo_pagina.PAGINA_TARATURE)
    End Sub

    Private Sub bt_simula_Click(sender As System.Object, e As System.EventArgs)
        Call set_pagine_Strumento(tipo_pagina.PAGINA_SIMULA)
    End Sub

    Private Sub bt_vales_Click(sender As System.Object, e As System.EventArgs)
        Call set_pagine_Strumento(tipo_pagina.PAGINA_VALES)
    End Sub
    ''' <summary>
    ''' Unlike the page buttons next to it, this one makes a full panel switch to car selection.
    ''' </summary>
    Private Sub bt_strumenti_vales_Click(sender As System.Object, e As System.EventArgs)
        Call set_panel_navigazione(tipo_panel.SELEZIOANA_AUTO)
    End Sub

#End Region

#Region "NAVIGAZIONE"
    ''' <summary>
    ''' On the diagnosis panel, the back button first asks for confirmation. No and Cancel do
    ''' nothing; Yes stops both timers, sends two commands over SerialPort1 and returns to car
    ''' selection. On any other panel it goes to panel_precedente, as stored by the last
    ''' set_panel_navigazione call. For example, from ASSISTENZA it returns to MAIN.
    ''' </summary>
    Private Sub bt_master_indietro_Click(sender As System.Object, e As System.EventArgs) Handles bt_master_indietro.Click
        'esci da diagnosi
        If variabili.panel_current = tipo_panel.SELEZIONA_HOMESTURMENTO Then
            Select Case MsgBox("Sei sicuro di voler terminare la diagnosi in corso ?", MsgBoxStyle.YesNoCancel, "Avviso")
                Case Is = vbYes
                    ' The timers are stopped only after the user closes this dialog, so the steps
                    ' below wait for OK.
                    MsgBox("Attendere per 10 secondi prima di scollegare i connettori e premere ok", MsgBoxStyle.OkOnly, "Avviso")
                    'spegni timers
                    Call timer_background.Stop()
                    Call timer_letturaparametri.Stop()
                    'prova ad inviare chiusura comunicazione canbus
                    Dim ar As New ArrayList
                    ar.Add("at IO 9 00001388")
                    ar.Add("at IO 9 ffffffff")

                    ' The two commands go out in this order, one after the other, before the panel
                    ' is switched.
                    Call generale.sendObdRequest("at IO 9 00001388", SerialPort1, False, 300, 0)
                    Call generale.sendObdRequest("at IO 9 ffffffff", SerialPort1, False, 300, 0)
                    Call set_panel_navigazione(generale.tipo_panel.SELEZIOANA_AUTO)

                Case Is = vbCancel
                Case Is = vbNo
            End Select
        Else

            Call set_panel_navigazione(panel_precedente)

        End If
    End Sub

    Private Sub bt_master_avanti_Click(sender As System.Object, e As System.EventArgs) Handles bt_master_avanti.Click

        Call set_panel_navigazione(panel_forward)
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs)
        Call set_panel_navigazione(tipo_panel.SELEZIONA_HOMESTURMENTO)
    End Sub

    ''' <summary>
    ''' tipo_servizio must be set before navigating, because the SELEZIOANA_AUTO case reads it and,
    ''' for TICKET, sets the back target to the assistance panel.
    ''' </summary>
    Private Sub bt_assistenza_ticket_Click(sender As System.Object, e As System.EventArgs) Handles bt_assistenza_ticket.Click

        variabili.tipo_servizio = generale.tipo_servizio.TICKET
        Call set_panel_navigazione(tipo_panel.SELEZIOANA_AUTO)
    End Sub

    Private Sub bt_main_pannelloutente_Click(sender As System.Object, e As System.EventArgs) Handles bt_main_pannelloutente.Click

        Call set_panel_navigazione(tipo_panel.SELEZIONA_PANNELLOUTENTE)
    End Sub

    Private Sub bt_pannelloutente_esci_Click(sender As System.Object, e As System.EventArgs) Handles bt_pannelloutente_esci.Click
        Call set_panel_navigazione(tipo_panel.SELEZIONA_MAIN)
    End Sub
#End Region

#Region "Pannellistrumenti"
    ''' <summary>
    ''' Rebuilds the instrument buttons on every visit. Controls.Clear removes the previous set,
    ''' then one button is added for each distinct pair of nome and id_strumento, starting from the
    ''' point (21, 35). ToTable(True, ...) keeps one row per distinct pair, so two rows with the
    ''' same name and the same id give one button, while the same name with two ids gives two.
    ''' </summary>
    Private Sub carica_pannello_strumento()
        Dim pt As New Point
        pt = Nothing
        variabili.dt_strumenti = generale.get_listastrumenti
        pt.X = 21
        pt.Y = 35
        pn_pulsanti_selezionastrumento.Controls.Clear()
        For Each DR As DataRow In variabili.dt_strumenti.DefaultView.ToTable(True, "nome", "id_strumento").Rows
            Dim nome_strumento As String = DR("nome").ToString()
            Dim id_strumento As String = DR("id_strumento").ToString()
            generale.AddNewButton_strumento(nome_strumento, id_strumento, pn_pulsanti_selezionastrumento, pt)
        Next
        ' The table is disposed only after the loop has built every button, since the rows are
        ' read during the loop.
        variabili.dt_strumenti.Dispose()
    End Sub
#End Region


End Class
