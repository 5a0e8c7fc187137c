Imports System.Drawing
Imports System.Windows.Forms
Imports zenrovex.My

' The diagnosis pages simulation, configurations, actuators and vales, and the command messages,
' behind the licence check: instrument 1 and plant 901 are set in variabili and the instrument's
' home panel is opened as after a licensed selection. The configuration comes from the service
' stand-in (configurazioni/strumento_1_impianto_901.xml, functions 200-399), the replies from the
' adapter stand-in (stubs/adapter/risposte.txt).
Public Class PagineTests

    Private Shared ReadOnly Arancio As Color = Color.FromArgb(255, 197, 99)
    Private Shared ReadOnly Verde As Color = Color.FromArgb(159, 202, 197)

    Private Shared Function Stato(nome As String) As String
        Return IO.Path.Combine(Environment.GetEnvironmentVariable("ZENROVEX_STUB_STATE"), nome)
    End Function


    ' Clicks the page button of the home panel, as the user does.
    Private Shared Sub Pagina(main As MainForm, nome As String)
        CType(main.pn_pagine_pulsanti.Controls(nome), Button).PerformClick()
    End Sub

    Private Shared Sub Compra(id_funzionebase As Integer)
        variabili.ds_configurazione.Tables("funzioni_base").Select("id=" & id_funzionebase)(0)("acquistata") = True
    End Sub

    Private Shared Function Nomi(gv As DataGridView) As String()
        Return gv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("nome"))).ToArray
    End Function

    ' One tick of the page timer, called as the timer calls it (pumping the window events would
    ' never end here: under Mono a timer whose tick outlasts its interval is always due), and the
    ' lines the adapter received for it.
    Private Shared Function Giro(main As MainForm) As List(Of String)
        Dim prima = Interfaccia.Ricevuti().Count
        Interfaccia.Gestore(main, "timer_letturaparametri_Tick")
        Dim fine = DateTime.Now.AddSeconds(3)
        Do While Interfaccia.Ricevuti().Count < prima + variabili.dt_ripetitivi.Rows.Count AndAlso DateTime.Now < fine
            Threading.Thread.Sleep(50)
        Loop
        Return Interfaccia.Ricevuti().Skip(prima).ToList
    End Function

    <Fact>
    Public Sub Simulazione_accende_invia_il_comando_simulato_e_regola_i_byte()
        Interfaccia.InDiagnosi(Sub(main)
                       Dim gv = main.gv_paginasimulazioni_pulsanti
                       Dim prima = Interfaccia.Ricevuti().Count
                       Pagina(main, "bt_SIMULAZIONE_4")
                       Assert.True(main.pn_pagine_simula.Visible)
                       Assert.Equal({"Simulazione temperatura motore", "Simulazione giri motore"}, Nomi(gv))
                       Assert.Contains("30110000", Interfaccia.Ricevuti().Skip(prima))
                       Assert.Contains("3012000000", Interfaccia.Ricevuti().Skip(prima))

                       ' On: orange, its commands are sent, then each tick sends the simulated one
                       ' and the value column shows the regulated value.
                       Interfaccia.Gestore(main, "gv_paginasimulazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(0, 0))
                       Assert.Equal(Arancio, gv.Rows(0).Cells(0).Style.BackColor)
                       Assert.Contains("3011075A", Giro(main))
                       Assert.Equal("50 °C", gv.Rows(0).Cells(1).Value)

                       ' + and - change the regulated byte; the adapter receives the changed command.
                       Interfaccia.Gestore(main, "gv_paginasimulazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(2, 0))
                       Assert.Contains("3011075B", Giro(main))
                       Assert.Equal("51 °C", gv.Rows(0).Cells(1).Value)
                       Interfaccia.Gestore(main, "gv_paginasimulazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(3, 0))
                       Interfaccia.Gestore(main, "gv_paginasimulazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(3, 0))
                       Assert.Contains("30110759", Giro(main))
                       Assert.Equal("49 °C", gv.Rows(0).Cells(1).Value)
                       ' A click on the column header toggles nothing.
                       Interfaccia.Gestore(main, "gv_paginasimulazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(0, -1))
                       Assert.Equal(Arancio, gv.Rows(0).Cells(0).Style.BackColor)

                       ' Off: teal, and the ticks send the real command again.
                       Interfaccia.Gestore(main, "gv_paginasimulazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(0, 0))
                       Assert.Equal(Verde, gv.Rows(0).Cells(0).Style.BackColor)
                       Dim dopo = Giro(main)
                       Assert.Contains("30110000", dopo)
                       Assert.DoesNotContain("30110759", dopo)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Configurazioni_e_attuatori_si_regolano_come_la_simulazione()
        Interfaccia.InDiagnosi(Sub(main)
                       Pagina(main, "bt_CONFIGURAZIONI_5")
                       Assert.Equal("5", variabili.id_pagina)
                       Dim gv = main.gv_paginaconfigurazioni_pulsanti
                       Assert.Equal({"Regolazione regime minimo"}, Nomi(gv))
                       Interfaccia.Gestore(main, "gv_paginaconfigurazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(0, 0))
                       Assert.Equal(Arancio, gv.Rows(0).Cells(0).Style.BackColor)
                       Assert.Contains("3013070A", Giro(main))
                       Assert.Equal("800 rpm", gv.Rows(0).Cells(1).Value)
                       Interfaccia.Gestore(main, "gv_paginaconfigurazioni_pulsanti_CellClick", New DataGridViewCellEventArgs(2, 0))
                       Assert.Contains("3013070B", Giro(main))
                       Assert.Equal("810 rpm", gv.Rows(0).Cells(1).Value)

                       Pagina(main, "bt_ATTUATORI_6")
                       Assert.Equal("6", variabili.id_pagina)
                       gv = main.gv_paginaattuatori_pulsanti
                       Assert.Equal({"Elettroventola radiatore"}, Nomi(gv))
                       Interfaccia.Gestore(main, "gv_paginaattuatori_pulsanti_CellClick", New DataGridViewCellEventArgs(0, 0))
                       Assert.Equal(Arancio, gv.Rows(0).Cells(0).Style.BackColor)
                       Assert.Contains("30140732", Giro(main))
                       Assert.Equal("50 %", gv.Rows(0).Cells(1).Value)
                       Interfaccia.Gestore(main, "gv_paginaattuatori_pulsanti_CellClick", New DataGridViewCellEventArgs(3, 0))
                       Assert.Contains("30140728", Giro(main))
                       Assert.Equal("40 %", gv.Rows(0).Cells(1).Value)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Vales_pulsanti_caselle_freccia_coppia_e_acquista()
        IO.File.Delete(Stato("browser.log"))
        Interfaccia.InDiagnosi(Sub(main)
                       Compra(231)
                       Compra(232)
                       Pagina(main, "bt_VALES_7")
                       Dim pn = main.pn_pulsanti_vales
                       Dim casella = Function(id As String) CType(pn.Controls(id), TextBox)

                       ' Value boxes filled on load; the one not bought gives way to "Acquista".
                       Assert.Equal("25 °", casella("231").Text)
                       Assert.Equal("12 Nm", casella("232").Text)
                       Assert.True(casella("231").Visible)
                       Assert.False(casella("233").Visible)
                       Assert.Equal("Acquista", pn.Controls("bt_acquista_233").Text)
                       Assert.Equal({"Azzeramento angolo sterzo", "Spurgo impianto", "Rodaggio pompa"},
                                    {"234", "235", "236"}.Select(Function(id) CType(pn.Controls(id), Button).Text))

                       ' Each tick refreshes the boxes, moves the arrow and shows the torque.
                       casella("231").Text = ""
                       casella("232").Text = ""
                       Dim letti = Giro(main)
                       Assert.Contains("22 30 01", letti)
                       Assert.Equal("25 °", casella("231").Text)
                       Assert.Equal("12 Nm", casella("232").Text)
                       Assert.Equal("25°", main.lb_valorefrecciaposizione.Text)
                       Assert.Equal(450, main.pn_freccia.Left)
                       Assert.Equal("12", main.lb_valorecoppia.Text)
                       Assert.True(main.lb_valorecoppia.Visible)

                       ' An output-0 button sends its commands (its confirmation is answered).
                       Dim prima = Interfaccia.Ricevuti().Count
                       CType(pn.Controls("234"), Button).PerformClick()
                       Assert.Contains("31 01 30 10", Interfaccia.Ricevuti().Skip(prima))

                       ' "Acquista" opens the purchase page of the function in the browser.
                       CType(pn.Controls("bt_acquista_233"), Button).PerformClick()
                       Dim fine = DateTime.Now.AddSeconds(10)
                       Do Until IO.File.Exists(Stato("browser.log")) OrElse DateTime.Now > fine
                           Threading.Thread.Sleep(100)
                       Loop
                       Assert.Equal({"http://www.vendor-portal.example/riservato/dettaglio_funzione.aspx?id=283"}, IO.File.ReadAllLines(Stato("browser.log")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub Messaggi_dei_comandi_conferma_a_tempo_e_in_background()
        Interfaccia.InDiagnosi(Sub(main)
                       Pagina(main, "bt_VALES_7")
                       Dim pn = main.pn_pulsanti_vales
                       ' Nobody answers the boxes but the user's CHIUDI below.
                       Interfaccia.Risposta = DialogResult.None
                       Dim visti As New List(Of String)
                       Dim utente As New Timer With {.Interval = 100}
                       AddHandler utente.Tick, Sub()
                                                   For Each box In Application.OpenForms.OfType(Of box_messaggio).Where(Function(b) b.Visible).ToList
                                                       Dim stato = box.lb_messaggio.Text & "|" & box.Modal & "|" & box.bt_chiudi.Visible & "|" & box.ProgressBar1.Visible
                                                       If Not visti.Contains(stato) Then visti.Add(stato)
                                                       If box.bt_chiudi.Visible Then Interfaccia.Gestore(box, "bt_chiudi_Click")
                                                   Next
                                               End Sub
                       utente.Start()
                       Try
                           ' Confirmation: CHIUDI, no progress bar; the click waits for it.
                           CType(pn.Controls("234"), Button).PerformClick()
                           Assert.Equal({"Azzeramento angolo sterzo eseguito|True|True|False"}, visti)

                           ' Timed: progress bar, no CHIUDI; it closes by itself, then the next
                           ' command goes.
                           visti.Clear()
                           Dim prima = Interfaccia.Ricevuti().Count
                           CType(pn.Controls("235"), Button).PerformClick()
                           Assert.Equal({"Spurgo impianto in corso: attendere|True|False|True"}, visti)
                           Assert.Equal({"31 01 30 20", "33 01 30 20"}, Interfaccia.Ricevuti().Skip(prima).Where(Function(r) r.StartsWith("31 01 30") OrElse r.StartsWith("33 01 30")))

                           ' Background: the box stays while the commands go on, then closes itself.
                           visti.Clear()
                           prima = Interfaccia.Ricevuti().Count
                           CType(pn.Controls("236"), Button).PerformClick()
                           Assert.Equal({"31 01 30 30", "33 01 30 30"}, Interfaccia.Ricevuti().Skip(prima).Where(Function(r) r.StartsWith("31 01 30") OrElse r.StartsWith("33 01 30")))
                           Dim box = Application.OpenForms.OfType(Of box_messaggio).Single
                           Assert.True(box.Visible)
                           Assert.False(box.Modal)
                           Assert.Equal("Rodaggio pompa avviato: si può continuare", box.lb_messaggio.Text)
                           main.timer_letturaparametri.Stop()
                           Dim fine = DateTime.Now.AddSeconds(20)
                           Do While Not box.IsDisposed AndAlso box.Visible AndAlso DateTime.Now < fine
                               Interfaccia.Attendi(100)
                           Loop
                           Assert.True(box.IsDisposed OrElse Not box.Visible)
                       Finally
                           utente.Stop()
                       End Try
                   End Sub)
    End Sub
End Class
