Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports zenrovex.My

' The diagnosis pages of instrument 1 on plant 901 (Fiat Punto 1.3 Multijet, Bosch EDC16C39):
' the configuration stubs/service/configurazioni/strumento_1_impianto_901.xml and the adapter
' replies of stubs/adapter/risposte.txt. Each test begins behind the licence check, with the
' instrument and the vehicle set in variabili, as vehicle selection leaves them.
Public Class DiagnosiTests

    Private Shared ReadOnly LogAdattatore As String = Path.Combine(If(Environment.GetEnvironmentVariable("ZENROVEX_STUB_STATE"), "."), "adapter.log")

    ' A page button built by costruisci_schermata_pagine, clicked as the user does.
    Private Shared Sub Pagina(main As MainForm, testo As String)
        ' Single throws when no button, or more than one, has this text, so page titles must be
        ' unique; the first test checks this.
        Dim bt = main.pn_pagine_pulsanti.Controls.OfType(Of Button).Single(Function(b) b.Text = testo)
        ' clickpagina is not public, so it is called through reflection, with the button as
        ' sender, as a real click would pass it.
        GetType(MainForm).GetMethod("clickpagina", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, New Object() {bt, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Maps each row's "id" to the text of its "valore"; the grid's DataSource must be a DataTable,
    ''' and a repeated id makes ToDictionary throw.
    ''' </summary>
    Private Shared Function ValoriDi(dt As Object) As Dictionary(Of Integer, String)
        Return CType(dt, DataTable).Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r("id")), Function(r) r("valore").ToString)
    End Function

    ''' <summary>
    ''' The log keeps growing across tests, so tests compare counts taken before and after an action
    ''' rather than expecting absolute numbers.
    ''' </summary>
    Private Shared Function Richieste(comando As String) As Integer
        ' A line matches when it equals the command once trimmed and upper-cased, so "at IO 9
        ' ffffffff" also matches "AT IO 9 FFFFFFFF".
        Return File.ReadAllLines(LogAdattatore).Count(Function(l) l.Trim.ToUpper = comando.ToUpper)
    End Function

    ''' <summary>
    ''' Reads the diagnosis log named by variabili.Current_log from the startup folder, where
    ''' InDiagnosi also deletes it after each test.
    ''' </summary>
    Private Shared Function Log() As String
        Return File.ReadAllText(Path.Combine(Application.StartupPath, variabili.Current_log))
    End Function

    <Fact>
    Public Sub Home_diagnosi_carica_le_pagine_il_titolo_e_avvia_il_log()
        ' InDiagnosi opens the diagnosis on the INFO ECU page before this body runs, so the log
        ' and the INFO ECU commands already exist.
        Interfaccia.InDiagnosi(Sub(main)
                       ' One button per page; the diagnosis pages come first.
                       Dim pagine = main.pn_pagine_pulsanti.Controls.OfType(Of Button).Select(Function(b) b.Text).ToList
                       ' Only the first three are fixed; any pages after them are not checked.
                       Assert.Equal({"INFO ECU", "PARAMETRI", "ERRORI"}, pagine.Take(3))
                       ' No repeated titles, which Pagina relies on to find one button.
                       Assert.Equal(pagine.Distinct.Count, pagine.Count)
                       ' The title joins the six selection names InDiagnosi sets, separated by " /
                       ' ".
                       Assert.Equal("Fiat / Punto / 1.3 Multijet / 199A3000 / Iniezione / Bosch EDC16C39", main.lb_titolo_selezione.Text)
                       Assert.StartsWith("TDS_", variabili.Current_log)
                       Dim testo = Log()
                       Assert.Contains("STRUMENTO OBD DIAGNOSI", testo)
                       Assert.Contains("IMPIANTO BOSCH EDC16C39", testo)
                       Assert.Contains("CONNETTORE PRESA OBD", testo)
                       ' The INFO ECU page's commands went to the adapter and into the log.
                       Assert.Contains("Codice ricambio centralina" & vbTab & "1A 91" & vbTab, testo)
                       ' At least one request, not an exact count, since earlier tests also wrote
                       ' to the same log.
                       Assert.True(Richieste("1A 91") > 0)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Info_ecu_decodifica_gli_identificativi_e_apre_la_descrizione_dell_impianto()
        Interfaccia.InDiagnosi(Sub(main)
                       ' Ids 101 to 103 are the INFO ECU rows; Trim keeps the checks independent
                       ' of padding around the decoded text.
                       Dim valori = ValoriDi(main.gv_listainfoecu.DataSource)
                       Assert.Equal("ZFA19900005123456", valori(101).Trim)
                       Assert.Equal("55195887", valori(102).Trim)
                       Assert.Equal("Codificato", valori(103).Trim)
                       Assert.True(main.lb_identificazione_impianto.Visible)
                       Assert.Equal("Bosch EDC16C39 - Fiat Punto 1.3 Multijet 16V 90CV", main.lb_identificazione_impianto.Text)
                       ' Gestore calls the private Click handler through reflection, with main as
                       ' the sender.
                       Interfaccia.Gestore(main, "lb_identificazione_impianto_Click")
                       Assert.True(main.pn_boxidentificativi.Visible)
                       ' InDiagnosi resets this to 0, so 1 shows that the click set it.
                       Assert.Equal(1, variabili.id_identificativo_impianto)
                       Assert.StartsWith("<html><body><h3>Bosch EDC16C39 - ricambio 55195887</h3>", main.WebBrowser_descrizioneidentificativo.DocumentText)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Parametri_decodificati_e_letti_dal_vivo_finche_sono_spuntati()
        Interfaccia.InDiagnosi(Sub(main)
                       Pagina(main, "PARAMETRI")
                       Dim valori = ValoriDi(main.gv_listaparametri.DataSource)
                       ' The adapter answers this command with either of two readings, as the two
                       ' ticks below show, so the page's first load may show either one.
                       Assert.Contains(valori(111), {"863 rpm", "900 rpm"})
                       Assert.Equal("50 °C", valori(112))
                       Assert.Equal("1000 bar", valori(113))

                       ' Checking "Giri motore" starts its live reading on the parameter timer. Its
                       ' ticks are called here: under Mono, DoEvents never returns while a timer
                       ' is due again before its tick ends.
                       main.gv_listaparametri.CurrentCell = main.gv_listaparametri(0, 0)
                       ' CurrentCell is set first so that the handler works on the same cell this
                       ' click names; the click on column 0 toggles the check box.
                       Interfaccia.Gestore(main, "gv_listaparametri_CellClick", New DataGridViewCellEventArgs(0, 0))
                       Assert.True(main.timer_letturaparametri.Enabled)
                       ' While a parameter is read live, the background commands stop.
                       Assert.False(main.timer_background.Enabled)
                       Dim letti = Richieste("21 01")
                       Interfaccia.Gestore(main, "timer_letturaparametri_Tick")
                       Dim primo = ValoriDi(main.gv_listaparametri.DataSource)(111)
                       Interfaccia.Gestore(main, "timer_letturaparametri_Tick")
                       Dim secondo = ValoriDi(main.gv_listaparametri.DataSource)(111)
                       ' Each tick sends "21 01" once: two ticks give exactly two more requests.
                       Assert.Equal(letti + 2, Richieste("21 01"))
                       ' Sorting makes the check independent of which reply came first; the two
                       ' ticks must give the two different readings.
                       Assert.Equal({"863 rpm", "900 rpm"}, {primo, secondo}.OrderBy(Function(x) x))
                       Assert.Contains("Giri motore" & vbTab & "21 01", Log)

                       ' Unchecking stops it: the next tick sends nothing.
                       Interfaccia.Gestore(main, "gv_listaparametri_CellClick", New DataGridViewCellEventArgs(0, 0))
                       ' Once the parameter is unchecked, the tick finds nothing to read.
                       Interfaccia.Gestore(main, "timer_letturaparametri_Tick")
                       Assert.Equal(letti + 2, Richieste("21 01"))
                       Assert.True(main.timer_background.Enabled)
                       Assert.Equal(False, main.gv_listaparametri(0, 0).Value)

                       ' A parameter whose commands give no reply shows an error; the others are
                       ' still read and the background commands start again.
                       Dim comandi = variabili.ds_configurazione.Tables("funzioni_comandi")
                       ' DataTable.Select returns an array, so removing rows while looping over it
                       ' does not disturb the loop; the change touches only the configuration
                       ' already loaded.
                       For Each r In comandi.Select("funzione=162") : comandi.Rows.Remove(r) : Next
                       ' Reopening the page rebuilds it from the changed configuration.
                       Pagina(main, "PARAMETRI")
                       valori = ValoriDi(main.gv_listaparametri.DataSource)
                       Assert.Equal("ERROR - ", valori(112))
                       Assert.Equal("1000 bar", valori(113))
                       Assert.True(main.timer_background.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Errori_letti_dalla_centralina_con_pulsanti_e_descrizione_estesa()
        Interfaccia.InDiagnosi(Sub(main)
                       ' The errors function is not bought: the list stays hidden.
                       Pagina(main, "ERRORI")
                       ' Function 121 starts as not bought, and the list stays hidden.
                       Assert.False(main.gv_listaerrori.Visible)

                       ' Marking it bought in the loaded configuration is enough for the next page
                       ' load to show the list.
                       variabili.ds_configurazione.Tables("funzioni_base").Select("id=121")(0)("acquistata") = True
                       Pagina(main, "ERRORI")
                       Assert.True(main.gv_listaerrori.Visible)
                       Dim errori = CType(main.gv_listaerrori.DataSource, DataTable).Rows.Cast(Of DataRow)
                       Assert.Equal({"P0118 - Sensore temperatura liquido refrigerante: segnale alto", "P0251 - Regolatore pressione gasolio: circuito interrotto"}, errori.Select(Function(r) r("descrizione").ToString))
                       Assert.Equal({"11", "12"}, errori.Select(Function(r) r("id_errore").ToString))
                       Assert.Contains("LETTURA ERRORI", Log)

                       ' Clicking an error loads its extended description into the browser.
                       Interfaccia.Gestore(main, "gv_listaerrori_CellClick", New DataGridViewCellEventArgs(1, 1))
                       ' Row 1 is the second error, P0251, so its description is the one loaded.
                       Assert.StartsWith("<html><body><h3>P0251</h3><p>Circuito del regolatore", main.WebBrowser_errori.DocumentText)

                       ' The page's function buttons send their commands; clearing shows its message.
                       Assert.Equal({"Lettura errori", "Cancellazione errori"}, main.pn_pannelloerrori_pulsanti.Controls.OfType(Of Button).Select(Function(b) b.Text))
                       Dim cancella = main.pn_pannelloerrori_pulsanti.Controls.OfType(Of Button).Single(Function(b) b.Text = "Cancellazione errori")
                       Dim inviati = Richieste("14 FF 00")
                       ' The shared handler in generale is called directly, with the button as
                       ' sender.
                       generale.button_Funzione_Click(cancella, EventArgs.Empty)
                       Assert.Equal(inviati + 1, Richieste("14 FF 00"))
                       ' Interfaccia's dialog timer collects the text of the message box and
                       ' answers it.
                       Assert.Equal({"Errori cancellati dalla centralina"}, Interfaccia.Messaggi)

                       ' A reply holding none of the plant's codes.
                       variabili.ds_configurazione.Tables("impianto_errori").Rows.Clear()
                       ' With no plant error codes, no part of the reply can match one.
                       Pagina(main, "ERRORI")
                       errori = CType(main.gv_listaerrori.DataSource, DataTable).Rows.Cast(Of DataRow)
                       Assert.Equal({"Nessun errore rilevato"}, errori.Select(Function(r) r("descrizione").ToString))
                       ' The placeholder row uses id 0.
                       Assert.Equal("0", errori.Single()("id_errore").ToString)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Comandi_di_background_quando_nulla_si_ripete()
        Interfaccia.InDiagnosi(Sub(main)
                       Assert.True(main.timer_background.Enabled)
                       ' The background timer is on by default and ticks every 100 ms.
                       Assert.Equal(100, main.timer_background.Interval)
                       Assert.False(main.timer_letturaparametri.Enabled)
                       Dim inviati = Richieste("3E 01")
                       ' The tick is called directly, not by the timer, so exactly one more "3E
                       ' 01" is expected.
                       Interfaccia.Gestore(main, "timer_background_Tick")
                       Assert.Equal(inviati + 1, Richieste("3E 01"))
                       ' The background line leaves the description field empty between its two
                       ' tabs.
                       Assert.Contains("BACKGROUND" & vbTab & vbTab & "3E 01", Log)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Uscire_dalla_diagnosi_chiede_conferma_e_spegne_la_comunicazione()
        Interfaccia.InDiagnosi(Sub(main)
                       ' Both No and Cancel must keep the diagnosis open after the same question.
                       For Each risposta In {DialogResult.No, DialogResult.Cancel}
                           Interfaccia.Messaggi.Clear()
                           ' Set before the click, because the dialog timer answers each modal box
                           ' with Risposta.
                           Interfaccia.Risposta = risposta
                           Interfaccia.Gestore(main, "bt_master_indietro_Click")
                           Assert.Equal({"Sei sicuro di voler terminare la diagnosi in corso ?"}, Interfaccia.Messaggi)
                           Assert.Equal(generale.tipo_panel.SELEZIONA_HOMESTURMENTO, variabili.panel_current)
                       Next
                       Interfaccia.Messaggi.Clear()
                       Interfaccia.Risposta = DialogResult.Yes
                       ' Baseline before the confirmed exit; that command must then be sent
                       ' exactly once.
                       Dim prima = Richieste("at IO 9 00001388")
                       Interfaccia.Gestore(main, "bt_master_indietro_Click")
                       ' Yes leads to a second box, the wait before unplugging, which is also
                       ' answered.
                       Assert.Equal({"Sei sicuro di voler terminare la diagnosi in corso ?", "Attendere per 10 secondi prima di scollegare i connettori e premere ok"}, Interfaccia.Messaggi)
                       Assert.Equal(prima + 1, Richieste("at IO 9 00001388"))
                       ' At least one is enough here, since earlier runs may have sent the same
                       ' command.
                       Assert.True(Richieste("at IO 9 ffffffff") > 0)
                       Assert.Equal(generale.tipo_panel.SELEZIOANA_AUTO, variabili.panel_current)
                   End Sub)
    End Sub
End Class
