Imports System.Reflection
Imports System.Windows.Forms
Imports zenrovex.My

' Assistance: vehicle selection, fault sheets, technical database, a sheet, its attachments and
' tickets, against the service stand-in (Fiat Punto 1.3 Multijet 199A3000 = 1/11/111/1111).
Public Class AssistenzaTests

    ' As login does, then the main window at its main panel.
    Private Shared Function Apri() As MainForm
        ' Writes the settings a login would have saved and resets the shared variabili state that
        ' earlier tests may have changed. The back target returns to the main panel, the selection
        ' step goes to 0, system and plant ids go to 0, and the ticket-file and attachment tables
        ' are new and empty. Each test therefore starts from the same main window.
        MySettings.Default.user_id = "officina1"
        MySettings.Default.password = "segreta123"
        MySettings.Default.id_utente = "501"
        MySettings.Default.nome_cliente = "Officina Rossi Snc"
        variabili.panel_precedente = generale.tipo_panel.SELEZIONA_MAIN
        variabili.stato_selezionaauto = 0
        variabili.id_Selezionaauto_sistema = 0
        variabili.id_Selezionaauto_impianto = 0
        ' New empty tables make the attachment counts in the ticket test start from zero, whatever
        ' an earlier test attached.
        variabili.dt_fileticket = New DataTable
        variabili.dt_allegati = New DataTable
        Dim main = MyProject.Forms.MainForm
        main.Show()
        Interfaccia.Attendi()
        Return main
    End Function

    ' A double-click on an entry of the vehicle step list.
    Private Shared Sub Scegli(main As MainForm, id As Integer)
        ' If the id is not in the current list, SelectedValue does not take it and the assert
        ' fails right away. Without that check, the double-click handler would act on some other
        ' entry.
        main.listview_elencoauto.SelectedValue = id
        Assert.Equal(id, CInt(main.listview_elencoauto.SelectedValue))
        Interfaccia.Gestore(main, "listview_elencoauto_DoubleClick")
    End Sub

    Private Shared Function Voci(main As MainForm) As String()
        ' Reads the "nome" column of the table bound to the step list, in list order.
        Return CType(main.listview_elencoauto.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("nome"))).ToArray
    End Function

    ''' <summary>
    ''' Each double-click loads the next step's list, so the four ids must be chosen in this order:
    ''' brand, model, engine, engine code.
    ''' </summary>
    Private Shared Sub Fiat_Punto_199A3000(main As MainForm)
        Scegli(main, 1)
        Scegli(main, 11)
        Scegli(main, 111)
        Scegli(main, 1111)
    End Sub

    ''' <summary>
    ''' Returns the sheet ids in the order the list shows them, so assertions also fix the order the
    ''' service gives (for example, 7004 before 7001).
    ''' </summary>
    Private Shared Function Schede(main As MainForm) As Integer()
        Return CType(main.li_elencoschede.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("id"))).ToArray
    End Function

    ' The combos of the systems (or categories) levels, first level first.
    Private Shared Function Livelli(main As MainForm) As ComboBox()
        ' The level combos are read in the panel's Controls order, and Length tells how many
        ' levels currently exist.
        Return main.pn_paginaselezioneschede_sistema.Controls.OfType(Of ComboBox).ToArray
    End Function

    ' A user's choice in a level combo (its SelectionChangeCommitted handler).
    Private Shared Sub ScegliLivello(main As MainForm, livello As Integer, id As Integer)
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the private
        ' handler is invoked by reflection. It gets the combo as its sender, which tells it which
        ' level changed.
        Dim combo = Livelli(main)(livello)
        combo.SelectedValue = id
        Assert.Equal(id, CInt(combo.SelectedValue))
        main.GetType.GetMethod("comboBox_SelectionChangeCommitted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, New Object() {combo, EventArgs.Empty})
    End Sub

    Private Shared Function Elementi(combo As ComboBox) As String()
        ' GetItemText returns each item's displayed text as the combo's DisplayMember gives it.
        Return combo.Items.Cast(Of Object).Select(Function(x) combo.GetItemText(x)).ToArray
    End Function

    ' Runs azione while the next folder or file dialog it opens is answered OK with percorso: the
    ' Mono dialog form keeps its FolderBrowserDialog/OpenFileDialog in the field "owner".
    Private Shared Sub ConPercorso(percorso As String, azione As Action)
        ' While azione runs, Risposta is None. A 20 ms timer scans the open forms for a modal form
        ' whose private "owner" field holds a CommonDialog. It writes percorso into that dialog
        ' and closes the form with OK.
        Interfaccia.Risposta = DialogResult.None
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   ' The list is copied first because setting DialogResult closes
                                   ' the form, which changes OpenForms during the loop.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       ' Forms without an "owner" field return Nothing here, and
                                       ' those are skipped.
                                       Dim campo = f.GetType.GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       Dim dialogo = If(campo Is Nothing, Nothing, campo.GetValue(f))
                                       If f.Modal AndAlso TypeOf dialogo Is CommonDialog Then
                                           If TypeOf dialogo Is FolderBrowserDialog Then CType(dialogo, FolderBrowserDialog).SelectedPath = percorso
                                           If TypeOf dialogo Is OpenFileDialog Then
                                               CType(dialogo, OpenFileDialog).FileName = percorso
                                               ' Else Mono's FileDialog takes the form's closing as Cancel.
                                               GetType(FileDialog).GetField("disable_form_closed_event", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(dialogo, True)
                                           End If
                                           ' The timer stops at the first dialog it answers, so a
                                           ' second dialog opened by azione gets no answer from
                                           ' it.
                                           timer.Stop()
                                           Interfaccia.Risposta = DialogResult.OK
                                           ' Setting DialogResult on the modal form ends its
                                           ' ShowDialog with OK.
                                           f.DialogResult = DialogResult.OK
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            ' The timer's ticks run inside the dialog's modal message loop, while this call is
            ' still waiting.
            azione()
        Finally
            ' The Finally block stops the timer even if no dialog opened or azione threw. It also
            ' restores Risposta to OK, the value the ticket test sets back after its Yes answer.
            timer.Stop()
            Interfaccia.Risposta = DialogResult.OK
        End Try
    End Sub

    ''' <summary>
    ''' The ticket selection goes one step further than the sheets: from the engine code to its
    ''' plants. Choosing a plant shows the open-ticket button. The brand and model buttons step back
    ''' and hide later steps. A second selection in the same session starts again from the brand
    ''' list.
    ''' </summary>
    <Fact>
    Public Sub Selezione_veicolo_per_ticket_con_passi_indietro_e_seconda_selezione()
        Interfaccia.Esegui(Sub()
                               Dim main = Apri()
                               Interfaccia.Gestore(main, "bt_main_assistenza_Click")
                               Interfaccia.Gestore(main, "bt_assistenza_ticket_Click")
                               Assert.True(main.pn_seleziona_auto.Visible)
                               Assert.Equal({"Fiat", "Renault", "Volkswagen"}, Voci(main))
                               Fiat_Punto_199A3000(main)
                               ' After the fourth step, the engine code button shows the chosen
                               ' code.
                               Assert.Equal("199A3000", main.bt_selezionaauto_codicemotore.Text)
                               ' Ticket goes on to the plant as the code does: the engine code again, then its plants.
                               Scegli(main, 1111)
                               Assert.Equal({"Bosch EDC16C39", "Bosch EDC16C39 Common Rail", "Candelette Beru", "Clima Denso"}, Voci(main))
                               ' Plant 902 is stored in id_Selezionaauto_impianto, and the
                               ' open-ticket button appears.
                               Scegli(main, 902)
                               Assert.True(main.bt_selezionaauto_apriticket.Visible)
                               Assert.Equal(902, variabili.id_Selezionaauto_impianto)

                               ' Back a step: the models again, later steps hidden.
                               Interfaccia.Gestore(main, "bt_selezionaauto_modello_Click")
                               Assert.Equal({"Panda", "Punto"}, Voci(main))
                               Assert.False(main.bt_selezionaauto_motorizzazione.Visible)
                               Assert.False(main.bt_selezionaauto_apriticket.Visible)
                               Scegli(main, 11)
                               Assert.Equal({"1.2 8v 69cv", "1.3 Multijet 75cv"}, Voci(main))
                               ' The brand button goes back to the first step with the full brand
                               ' list.
                               Interfaccia.Gestore(main, "bt_selezionaauto_marca_Click")
                               Assert.Equal({"Fiat", "Renault", "Volkswagen"}, Voci(main))
                               Fiat_Punto_199A3000(main)
                               Scegli(main, 1111)
                               Scegli(main, 903)
                               ' The ticket panel label joins brand, model, engine and code with "
                               ' / ".
                               Interfaccia.Gestore(main, "bt_selezionaauto_apriticket_Click")
                               Assert.True(main.pn_ticket.Visible)
                               Assert.Contains("Fiat / Punto / 1.3 Multijet 75cv / 199A3000", main.lb_Seleziona_ticket.Text)

                               ' A second selection in the same session starts again from the brand.
                               Interfaccia.Gestore(main, "bt_master_indietro_Click")
                               Assert.True(main.pn_main.Visible)
                               Interfaccia.Gestore(main, "bt_main_assistenza_Click")
                               Interfaccia.Gestore(main, "bt_assistenza_ticket_Click")
                               Assert.Equal({"Fiat", "Renault", "Volkswagen"}, Voci(main))
                               ' When the selection restarts, the brand button stays hidden until
                               ' a brand is chosen. After brand 2 is picked, it shows that brand's
                               ' name and the list holds its models.
                               Assert.False(main.bt_selezionaauto_marca.Visible)
                               Scegli(main, 2)
                               Assert.Equal("Volkswagen", main.bt_selezionaauto_marca.Text)
                               Assert.Equal({"Golf"}, Voci(main))
                           End Sub)
    End Sub

    <Fact>
    Public Sub Anomalie_sistemi_e_impianti_restringono_l_elenco()
        Interfaccia.Esegui(Sub()
                               Dim main = Apri()
                               ' Ids left from an earlier selection must not filter the new vehicle's first list.
                               variabili.id_Selezionaauto_sistema = 6
                               variabili.id_Selezionaauto_impianto = 904
                               Interfaccia.Gestore(main, "bt_assistenza_anomalie_Click")
                               Fiat_Punto_199A3000(main)
                               Assert.True(main.pn_seleziona_scheda.Visible)
                               ' With no system or plant filter left over, the list holds all four
                               ' sheets of the engine code in the service's order.
                               Assert.Equal({7004, 7001, 7002, 7003}, Schede(main))

                               ' Motore: no sheets of its own, a combo of its sub-systems, no plants; a
                               ' double-click on the empty list opens nothing.
                               ScegliLivello(main, 0, 1)
                               Assert.Empty(Schede(main))
                               Assert.Equal({"Iniezione", "Accensione"}, Elementi(Livelli(main)(1)))
                               Assert.False(main.dp_selezionascheda_impianto.Visible)
                               ' A double-click on the empty list opens nothing and keeps the
                               ' selection panel.
                               Interfaccia.Gestore(main, "li_elencoschede_DoubleClick")
                               Assert.True(main.pn_seleziona_scheda.Visible)
                               ' Choosing 3 at the second level narrows the list to sheet 7003 and
                               ' shows the plant combo, which starts with the "all" entry.
                               ScegliLivello(main, 1, 3)
                               Assert.Equal({7003}, Schede(main))
                               Assert.True(main.dp_selezionascheda_impianto.Visible)
                               Assert.Equal({"***Tutti***", "Bosch EDC16C39"}, Elementi(main.dp_selezionascheda_impianto))
                               ' A leaf: its sheets, no further combo.
                               ScegliLivello(main, 2, 5)
                               Assert.Equal({7001}, Schede(main))
                               ' Choosing 5, which has no sub-systems, adds no fourth combo.
                               Assert.Equal(3, Livelli(main).Length)
                               Assert.Equal({"***Tutti***", "Bosch EDC16C39 Common Rail"}, Elementi(main.dp_selezionascheda_impianto))

                               ' All sheets, then a plant narrows them.
                               ScegliLivello(main, 0, 0)
                               Assert.Equal({7004, 7001, 7002, 7003}, Schede(main))
                               Assert.Equal({"***Tutti***", "Bosch EDC16C39", "Bosch EDC16C39 Common Rail", "Candelette Beru", "Clima Denso"}, Elementi(main.dp_selezionascheda_impianto))
                               ' Setting the plant combo in code does not commit the choice, so
                               ' its handler is run by name. Plant 903 leaves only 7002, and 0
                               ' restores all four sheets.
                               main.dp_selezionascheda_impianto.SelectedValue = 903
                               Interfaccia.Gestore(main, "dp_selezionascheda_impianto_SelectionChangeCommitted")
                               Assert.Equal({7002}, Schede(main))
                               main.dp_selezionascheda_impianto.SelectedValue = 0
                               Interfaccia.Gestore(main, "dp_selezionascheda_impianto_SelectionChangeCommitted")
                               Assert.Equal({7004, 7001, 7002, 7003}, Schede(main))
                           End Sub)
    End Sub

    ''' <summary>
    ''' In the technical database, the first combo lists an all-sheets entry and then two
    ''' categories. Each choice narrows the sheet list, and switching category drops the deeper
    ''' combos of the previous branch.
    ''' </summary>
    <Fact>
    Public Sub Banca_dati_categorie_restringono_l_elenco()
        Interfaccia.Esegui(Sub()
                               Dim main = Apri()
                               Interfaccia.Gestore(main, "bt_assistenza_privifen_Click")
                               Fiat_Punto_199A3000(main)
                               Assert.Equal({8003, 8001, 8002}, Schede(main))
                               Assert.Equal({"***Tutte le schede***", "Schemi elettrici", "Manutenzione"}, Elementi(Livelli(main)(0)))
                               ScegliLivello(main, 0, 1)
                               Assert.Empty(Schede(main))
                               ScegliLivello(main, 1, 3)
                               Assert.Equal({8003}, Schede(main))
                               ScegliLivello(main, 2, 4)
                               Assert.Equal({8001}, Schede(main))
                               ScegliLivello(main, 0, 2)
                               Assert.Empty(Schede(main))
                               ' After switching to category 2, only two levels remain, so the
                               ' third combo of category 1 has been removed.
                               Assert.Equal(2, Livelli(main).Length)
                               ScegliLivello(main, 1, 5)
                               Assert.Equal({8002}, Schede(main))
                           End Sub)
    End Sub

    ''' <summary>
    ''' An allowed sheet shows its HTML in WebBrowser1 with the attachments button. A sheet the user
    ''' may not read, or one that is readable but not active, hides the browser and the attachments
    ''' button.
    ''' </summary>
    <Fact>
    Public Sub Scheda_permesso_negato_nasconde_la_vista_e_permessa_va_al_browser()
        Interfaccia.Esegui(Sub()
                               Dim main = Apri()
                               Interfaccia.Gestore(main, "bt_assistenza_anomalie_Click")
                               Fiat_Punto_199A3000(main)
                               ' 7001 is readable by user 501: its page holds the vehicle header table, then the sheet.
                               main.li_elencoschede.SelectedValue = 7001
                               Interfaccia.Gestore(main, "li_elencoschede_DoubleClick")
                               Assert.True(main.pn_displayscheda.Visible)
                               Assert.True(main.WebBrowser1.Visible)
                               ' The assertions fix the exact HTML: the header table, including
                               ' its attribute spelling, then the problem text and the solution.
                               ' Any change in how the page is built breaks them.
                               Dim pagina = main.WebBrowser1.DocumentText
                               Assert.StartsWith("<table border=""2""  bodercolor=""black"" ><tr><td><b>MARCA:</b></td><td>FIAT</td>", pagina)
                               Assert.Contains("<td><b>COD.MOTORE:</b></td><td>199A3000</td>", pagina)
                               Assert.Contains("<td>P0087 PRESSIONE RAIL TROPPO BASSA</td><td><b>ID SCHEDA:</b></td><td>7001</td></tr></table><b>Descrizione problema</b></br><br>P0087 Pressione rail bassa</br><p>Il motore si spegne in accelerazione.</p>", pagina)
                               Assert.EndsWith("<b> Soluzione</b></br></br><p>Sostituire il filtro gasolio e verificare la pompa.</p>", pagina)
                               Assert.True(main.bt_displayscheda_allegati.Visible)

                               ' 7004 is not: the view is hidden, and so is the attachments button of the sheet before.
                               Interfaccia.Gestore(main, "bt_master_indietro_Click")
                               Assert.True(main.pn_seleziona_scheda.Visible)
                               main.li_elencoschede.SelectedValue = 7004
                               Interfaccia.Gestore(main, "li_elencoschede_DoubleClick")
                               Assert.True(main.pn_displayscheda.Visible)
                               Assert.False(main.WebBrowser1.Visible)
                               Assert.False(main.bt_displayscheda_allegati.Visible)
                               ' The sheet's name is still stored in variabili.nome_scheda even
                               ' though its view is hidden.
                               Assert.Equal("B1234 Compressore clima non attivo", variabili.nome_scheda)

                               ' 7002 is readable but not active: hidden too, with no attachments of the sheet before.
                               Interfaccia.Gestore(main, "bt_master_indietro_Click")
                               ' 7001 is opened first so its attachments button is visible, which
                               ' proves that 7002 hides it.
                               main.li_elencoschede.SelectedValue = 7001
                               Interfaccia.Gestore(main, "li_elencoschede_DoubleClick")
                               Assert.True(main.bt_displayscheda_allegati.Visible)
                               Interfaccia.Gestore(main, "bt_master_indietro_Click")
                               main.li_elencoschede.SelectedValue = 7002
                               Interfaccia.Gestore(main, "li_elencoschede_DoubleClick")
                               Assert.False(main.WebBrowser1.Visible)
                               Assert.False(main.bt_displayscheda_allegati.Visible)
                           End Sub)
    End Sub

    <Fact>
    Public Sub Allegati_doppio_clic_salva_il_file_nella_cartella_scelta()
        ' A new folder per run means the saved file cannot be left over from an earlier run.
        Dim cartella = IO.Path.Combine(IO.Path.GetTempPath, "allegati_" & DateTime.Now.Ticks)
        IO.Directory.CreateDirectory(cartella)
        Interfaccia.Esegui(Sub()
                               Dim main = Apri()
                               Interfaccia.Gestore(main, "bt_assistenza_privifen_Click")
                               Fiat_Punto_199A3000(main)
                               ' Technical sheet 8001: header table, its text and its gallery, then its attachments.
                               main.li_elencoschede.SelectedValue = 8001
                               Interfaccia.Gestore(main, "li_elencoschede_DoubleClick")
                               Dim pagina = main.WebBrowser1.DocumentText
                               Assert.Contains("<td>SCHEMA CENTRALINA EDC16C39</td><td><b>ID SCHEDA:</b></td><td>8001</td></tr></table><p>Piedinatura della centralina.</p><br />", pagina)
                               Assert.EndsWith("<img src=""http://www.workshop-data.example/immagini/schede/edc16_retro.jpg"">", pagina)
                               Assert.True(main.bt_displayscheda_allegati.Visible)
                               Interfaccia.Gestore(main, "bt_displayscheda_allegati_Click")
                               Interfaccia.Attendi()
                               Dim box = MyProject.Forms.box_allegati
                               Assert.True(box.Visible)
                               Dim nomi = box.gv_allegati.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList
                               Assert.Equal({"connettore_a.txt", "piedinatura_edc16.txt"}, nomi)
                               ' The folder dialog is answered with cartella. The row index comes
                               ' from nomi, so the test picks the right file in whatever order the
                               ' grid lists it.
                               ConPercorso(cartella, Sub() Interfaccia.Gestore(box, "gv_allegati_CellDoubleClick", New DataGridViewCellEventArgs(0, nomi.IndexOf("piedinatura_edc16.txt"))))
                               Interfaccia.Attendi()
                               Assert.Equal("File salvato con successo", Interfaccia.Messaggi.Last)
                               ' The window still lists every attachment.
                               Assert.Equal(nomi, box.gv_allegati.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                           End Sub)
        ' The saved bytes are compared with the service's source file in stubs/service/allegati,
        ' reached five directory levels up from the test output folder.
        Dim originale = IO.Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "service", "allegati", "piedinatura_edc16.txt")
        Assert.Equal(IO.File.ReadAllBytes(originale), IO.File.ReadAllBytes(IO.Path.Combine(cartella, "piedinatura_edc16.txt")))
    End Sub

    <Fact>
    Public Sub Ticket_da_richiedi_scheda_con_albero_allegato_e_invio()
        ' ZENROVEX_STUB_STATE names the folder where the service writes dati.xml and the ticket
        ' attachments, which are read after the UI part ends.
        Dim stato = Environment.GetEnvironmentVariable("ZENROVEX_STUB_STATE")
        Dim cartella = IO.Path.Combine(IO.Path.GetTempPath, "ticket_" & DateTime.Now.Ticks)
        IO.Directory.CreateDirectory(cartella)
        Dim allegato = IO.Path.Combine(cartella, "foto_cruscotto.txt")
        IO.File.WriteAllText(allegato, "spia motore accesa")
        Dim grande = IO.Path.Combine(cartella, "grande.bin")
        ' VB array bounds are inclusive, so this file holds 10,000,001 bytes, and the test expects
        ' it to be refused as over 10 MB.
        IO.File.WriteAllBytes(grande, New Byte(10000000) {})
        ' "ZFA" plus the first 14 digits of Ticks gives a 17-character chassis number that differs
        ' between runs, and it is later used to find this ticket's row. For example, Ticks
        ' 638500000012345678 gives "ZFA63850000001234".
        Dim telaio = "ZFA" & DateTime.Now.Ticks.ToString.Substring(0, 14)
        Interfaccia.Esegui(Sub()
                               Dim main = Apri()
                               Interfaccia.Gestore(main, "bt_assistenza_anomalie_Click")
                               Fiat_Punto_199A3000(main)
                               ScegliLivello(main, 0, 1)
                               ScegliLivello(main, 1, 3)
                               ' The first visit to the request form builds the system tree. Going
                               ' back and requesting again checks that the tree is not appended a
                               ' second time.
                               Interfaccia.Gestore(main, "bt_richiediscehda_Click")
                               Interfaccia.Gestore(main, "bt_master_indietro_Click")
                               Interfaccia.Gestore(main, "bt_main_assistenza_Click")
                               Interfaccia.Gestore(main, "bt_assistenza_anomalie_Click")
                               Fiat_Punto_199A3000(main)
                               ScegliLivello(main, 0, 1)
                               ScegliLivello(main, 1, 3)
                               ' Plant 901 is chosen before the ticket so that rechecking that
                               ' system later must restore it.
                               main.dp_selezionascheda_impianto.SelectedValue = 901
                               Interfaccia.Gestore(main, "dp_selezionascheda_impianto_SelectionChangeCommitted")
                               ' A second visit: the tree is not appended again; the chosen system is checked.
                               Interfaccia.Gestore(main, "bt_richiediscehda_Click")
                               Assert.True(main.pn_ticket.Visible)
                               Dim albero = main.treeview_ticket_sistema
                               Assert.Equal({"Carrozzeria", "Motore"}, albero.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                               ' Find searches every level by node key. Single fails if key "3"
                               ' appears twice, for example if the tree had been appended again.
                               Dim iniezione = albero.Nodes.Find("3", True).Single
                               Dim diesel = albero.Nodes.Find("5", True).Single
                               Assert.True(iniezione.Checked)

                               ' Checking a node unchecks its relatives and loads its plants.
                               diesel.Checked = True
                               Assert.False(iniezione.Checked)
                               Assert.Equal({"***Seleziona***", "Bosch EDC16C39 Common Rail"}, Elementi(main.dp_ticket_impianto))
                               ' Back to Iniezione: its plant chosen before the ticket is chosen again.
                               iniezione.Checked = True
                               Assert.Equal(901, CInt(main.dp_ticket_impianto.SelectedValue))
                               diesel.Checked = True
                               main.dp_ticket_impianto.SelectedValue = 902

                               ' One attachment: over 10 MB refused, a second file refused, double-click deletes after Yes.
                               ConPercorso(grande, Sub() Interfaccia.Gestore(main, "bt_selezionaauto_sfogliafile_Click"))
                               Assert.Equal("Il file selezionato supera i 10Mb", Interfaccia.Messaggi.Last)
                               ' A file another program holds locked can't be read: it is not attached.
                               Using New IO.FileStream(allegato, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                                   ' FileShare.None keeps the file locked while the handler runs,
                                   ' so its read fails and the error text is shown.
                                   ConPercorso(allegato, Sub() Interfaccia.Gestore(main, "bt_selezionaauto_sfogliafile_Click"))
                               End Using
                               Assert.Contains("Sharing violation", Interfaccia.Messaggi.Last)
                               Assert.Equal(0, variabili.dt_fileticket.Rows.Count)
                               ConPercorso(allegato, Sub() Interfaccia.Gestore(main, "bt_selezionaauto_sfogliafile_Click"))
                               ' The second attach of the same file is refused because only one
                               ' attachment is allowed, and the count stays at 1.
                               ConPercorso(allegato, Sub() Interfaccia.Gestore(main, "bt_selezionaauto_sfogliafile_Click"))
                               Assert.Equal("è possibile allegare solo 1 file!", Interfaccia.Messaggi.Last)
                               Assert.Equal(1, variabili.dt_fileticket.Rows.Count)
                               ' Yes answers the delete confirmation, and Risposta goes back to OK
                               ' right after so later message boxes get OK.
                               Interfaccia.Risposta = DialogResult.Yes
                               Interfaccia.Gestore(main, "gv_pannellotciket_elencofile_CellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                               Interfaccia.Risposta = DialogResult.OK
                               Assert.Equal("Sei sicuro di voler eliminare il file foto_cruscotto.txt ?", Interfaccia.Messaggi.Last)
                               Assert.Equal(0, variabili.dt_fileticket.Rows.Count)
                               ConPercorso(allegato, Sub() Interfaccia.Gestore(main, "bt_selezionaauto_sfogliafile_Click"))
                               Assert.Equal(1, variabili.dt_fileticket.Rows.Count)

                               ' OK checks the fields, all errors in one message.
                               Interfaccia.Messaggi.Clear()
                               ' With the required fields empty, one message lists every missing
                               ' field.
                               Interfaccia.Gestore(main, "bt_master_ok_Click")
                               Dim errori = Interfaccia.Messaggi.Single
                               Assert.Contains("'Data Immatricolazione'", errori)
                               Assert.Contains("'Telaio'", errori)
                               Assert.Contains("'Descrizione problema'", errori)

                               main.tx_pannelloticket_datiimmatricolazione.Text = "12/03/2015"
                               main.tx_pannelloticket_telaio.Text = telaio
                               main.tx_pannelloticket_descrizioneprobelma.Text = "Il motore si spegne in accelerazione"
                               main.tx_pannelloticket_targa.Text = "AB123CD"
                               ' TextBox3 holds the kilometres, which the service must store as
                               ' km_tot "154000".
                               main.TextBox3.Text = "154000"
                               Interfaccia.Messaggi.Clear()
                               Interfaccia.Gestore(main, "bt_master_ok_Click")
                               Assert.Equal({"Ticket inviato con successo"}, Interfaccia.Messaggi)
                           End Sub)
        Dim dati As New DataSet
        dati.ReadXml(IO.Path.Combine(stato, "dati.xml"), XmlReadMode.ReadSchema)
        Dim ticket = dati.Tables("tickets").Select("telaio='" & telaio & "'").Single
        Assert.Equal("154000", ticket("km_tot"))
        Assert.Equal(5, CInt(ticket("id_sistema")))
        Assert.Equal(902, CInt(ticket("id_impianto")))
        Assert.Equal(1111, CInt(ticket("id_codicemotore")))
        Assert.Equal("foto_cruscotto.txt", ticket("nome_file"))
        Assert.Equal("spia motore accesa", IO.File.ReadAllText(IO.Path.Combine(stato, "ticket_" & ticket("id") & "_foto_cruscotto.txt")))
    End Sub
End Class
