Imports System.Windows.Forms
Imports zenrovex.My

' Instrument selection and vehicle selection for an instrument, against the service stand-in and
' the adapter stand-in that stubs/run.sh starts on ZENROVEX_ADAPTER_PORT.
Public Class StrumentiTests

    ' Runs the body as officina1 on a UI thread of its own, then puts the serial settings back.
    Private Shared Sub ComeUtente(corpo As Action)
        Dim s = MySettings.Default
        Dim porta = s.seriale_porta, velocita = s.seriale_velocita, forza = s.forza_porta, debug = s.attiva_debug
        s.user_id = "officina1"
        s.password = "segreta123"
        s.id_utente = "501"
        variabili.id_strumento = ""
        Try
            Interfaccia.Esegui(corpo)
        Finally
            s.seriale_porta = porta
            s.seriale_velocita = velocita
            s.forza_porta = forza
            s.attiva_debug = debug
            s.Save()
        End Try
    End Sub

    ' The instrument panel, opened from the main panel as the user does.
    Private Shared Function PannelloStrumenti() As MainForm
        Dim main = MyProject.Forms.MainForm
        main.Show()
        Interfaccia.Attendi()
        Interfaccia.Gestore(main, "bt_manin_strumenti_Click")
        ' Instrument 1 forces /dev/ttyUSB7; stubs/run.sh links the adapter at the next free number
        ' when that name is taken, so the instrument's port is set to the adapter's then.
        If Interfaccia.Porta() <> "/dev/ttyUSB7" Then
            For Each r As DataRow In variabili.dt_strumenti.Select("id_strumento=1")
                r("seriale_nomeporta") = Interfaccia.Porta()
            Next
        End If
        Return main
    End Function

    Private Shared Function Pulsante(main As MainForm, id As String) As Button
        Return CType(main.pn_pulsanti_selezionastrumento.Controls(id), Button)
    End Function

    <Fact>
    Public Sub Scelta_strumento_salva_la_seriale_legge_il_seriale_e_la_licenza_rifiuta()
        ComeUtente(Sub()
                       Dim main = PannelloStrumenti()
                       Assert.Equal({"OBD Diagnosi", "OBD Scansione", "Calcolo Chilometri"}, main.pn_pulsanti_selezionastrumento.Controls.Cast(Of Button).Select(Function(b) b.Text))
                       Dim s = MySettings.Default
                       s.seriale_porta = "COM9"
                       s.seriale_velocita = 9600

                       ' A calculation instrument does nothing.
                       Dim prima = Interfaccia.Ricevuti().Count
                       Pulsante(main, "3").PerformClick()
                       Interfaccia.Attendi()
                       Assert.Equal("", variabili.id_strumento)
                       Assert.Equal("COM9", s.seriale_porta)
                       Assert.Equal(prima, Interfaccia.Ricevuti().Count)

                       ' Forced port: its port and speed, the port opens, the serial number is read,
                       ' the licence is refused and the instrument panel stays.
                       Pulsante(main, "1").PerformClick()
                       Interfaccia.Attendi()
                       Assert.Equal("1", variabili.id_strumento)
                       Assert.True(s.forza_porta)
                       Assert.Equal(Interfaccia.Porta(), s.seriale_porta)
                       Assert.Equal(38400, s.seriale_velocita)
                       Assert.False(s.attiva_debug)
                       Assert.Contains("AT@2", Interfaccia.Ricevuti().Skip(prima))
                       Assert.Empty(Interfaccia.Messaggi)
                       Assert.Equal(generale.tipo_panel.SELEZIONA_STRUMENTO, variabili.panel_current)
                       Assert.True(main.pn_selezione_strumento.Visible)
                       Assert.False(main.pn_seleziona_auto.Visible)

                       ' Port scan: the search finds the adapter; the debug setting is saved.
                       s.seriale_porta = "COM9"
                       prima = Interfaccia.Ricevuti().Count
                       Pulsante(main, "2").PerformClick()
                       Interfaccia.Attendi()
                       Assert.Equal("2", variabili.id_strumento)
                       Assert.Equal(Interfaccia.Porta(), s.seriale_porta)
                       Assert.True(s.attiva_debug)
                       Assert.Equal({"ATH1", "ATZ", "AT@2"}, Interfaccia.Ricevuti().Skip(prima))
                       Assert.Empty(Interfaccia.Messaggi)
                       Assert.True(main.pn_selezione_strumento.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Scelta_strumento_senza_adattatore_dice_che_non_e_collegato()
        ' The adapter's port is taken away for a while, as when the adapter is not plugged in.
        Dim via = Interfaccia.Porta() & "-spento"
        IO.File.Move(Interfaccia.Porta(), via)
        Try
            ComeUtente(Sub()
                           Dim main = PannelloStrumenti()
                           Dim prima = Interfaccia.Ricevuti().Count
                           Pulsante(main, "1").PerformClick()
                           Interfaccia.Attendi()
                           Assert.Equal({"Strumento non collegato"}, Interfaccia.Messaggi)
                           Assert.Equal(prima, Interfaccia.Ricevuti().Count)
                           Assert.True(main.pn_selezione_strumento.Visible)
                       End Sub)
        Finally
            IO.File.Move(via, Interfaccia.Porta())
        End Try
    End Sub

    ' Picks the named entry of the vehicle list and double-clicks it.
    Private Shared Sub Scegli(main As MainForm, nome As String)
        Dim lista = main.listview_elencoauto
        lista.SelectedIndex = lista.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) CStr(r("nome")) = nome)
        Interfaccia.Gestore(main, "listview_elencoauto_DoubleClick")
        Interfaccia.Attendi(100)
    End Sub

    Private Shared Function Elenco(main As MainForm) As String()
        Return main.listview_elencoauto.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("nome"))).ToArray
    End Function

    <Fact>
    Public Sub Scelta_veicolo_per_strumento_connettori_e_accensione()
        ComeUtente(Sub()
                       ' Behind the licence: instrument 1 chosen, coming from the instrument panel.
                       Dim s = MySettings.Default
                       s.seriale_porta = Interfaccia.Porta()
                       s.seriale_velocita = 38400
                       variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI
                       variabili.id_strumento = "1"
                       Dim main = MyProject.Forms.MainForm
                       main.Show()
                       Interfaccia.Attendi()
                       variabili.panel_precedente = generale.tipo_panel.SELEZIONA_STRUMENTO
                       MainForm.set_panel_navigazione(generale.tipo_panel.SELEZIOANA_AUTO)
                       Assert.True(main.pn_seleziona_auto.Visible)

                       Assert.Equal({"Fiat"}, Elenco(main))
                       Scegli(main, "Fiat")
                       Assert.Equal({"Punto"}, Elenco(main))
                       Scegli(main, "Punto")
                       Assert.Equal({"1.3 Multijet 75cv"}, Elenco(main))
                       Scegli(main, "1.3 Multijet 75cv")
                       Assert.Equal({"199A3000"}, Elenco(main))
                       Scegli(main, "199A3000")
                       Assert.Equal({"Iniezione", "Iniezione diesel"}, Elenco(main))
                       Assert.False(main.bt_selezionaauto_avvia.Visible)
                       Scegli(main, "Iniezione")
                       Assert.Equal({"Bosch EDC16C39"}, Elenco(main))
                       Scegli(main, "Bosch EDC16C39")
                       Assert.Equal({1, 11, 111, 1111, 3, 901}, {variabili.id_selezionaauto_marca, variabili.id_selezionaauto_modello, variabili.id_selezionaauto_motorizzazione, variabili.id_selezionaauto_codicemotore, variabili.id_Selezionaauto_sistema, variabili.id_Selezionaauto_impianto})
                       Assert.Equal("Bosch EDC16C39", main.bt_selezionaauto_impianto.Text)
                       Assert.True(main.bt_selezionaauto_avvia.Visible)
                       Assert.Equal("AVVIA STRUMENTO", main.bt_selezionaauto_avvia.Text)
                       Assert.True(main.bt_selezionaauto_connessioni.Visible)
                       Assert.True(main.bt_selezionaauto_poweronoff.Visible)

                       ' Connectors of instrument 1 and plant 901, each with its description page.
                       ' .NET Framework refuses a DataSource on a sorted ComboBox (Mono takes it unsorted).
                       Assert.False(main.dp_connettori.Sorted)
                       Interfaccia.Gestore(main, "bt_selezionaauto_connessioni_Click")
                       Assert.True(main.pn_connessioni_strumento.Visible)
                       Assert.Equal({"Presa OBD", "Connettore centralina"}, main.dp_connettori.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("nome"))))
                       Assert.Equal(1, main.dp_connettori.SelectedValue)
                       Assert.Equal("<p>Presa OBD sotto il volante.</p>", main.web_browser_connettore.DocumentText)
                       main.dp_connettori.SelectedIndex = 1
                       Interfaccia.Gestore(main, "dp_connettori_SelectionChangeCommitted")
                       Assert.Equal("<p>Collegare il cavo diretto alla centralina.</p>", main.web_browser_connettore.DocumentText)
                       Interfaccia.Gestore(main, "bt_close_panel_connettori_Click")
                       Assert.False(main.pn_connessioni_strumento.Visible)

                       ' Power on/off: its two commands reach the adapter.
                       Dim prima = Interfaccia.Ricevuti().Count
                       Interfaccia.Gestore(main, "bt_selezionaauto_poweronoff_Click")
                       Dim fine = DateTime.Now.AddSeconds(5)
                       Do While Interfaccia.Ricevuti().Count < prima + 2 AndAlso DateTime.Now < fine
                           Interfaccia.Attendi(100)
                       Loop
                       Assert.Equal({"at IO 9 00001388", "at IO 9 ffffffff"}, Interfaccia.Ricevuti().Skip(prima))
                       main.SerialPort1.Close()
                   End Sub)
    End Sub
End Class
