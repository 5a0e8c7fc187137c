Imports System.Windows.Forms
Imports zenrovex.My

' The user panel pages and the products tree and cart, through MainForm's own handlers.
Public Class PannelloTests

    ' As after a login of the user.
    Private Shared Function Apri(utente As String, password As String, id_utente As String) As MainForm
        ' Apri writes user, password and user id into the saved settings before showing the form,
        ' so the form sees the same values a login would have stored. These are the values the
        ' panels below load their data for.
        MySettings.Default.user_id = utente
        MySettings.Default.password = password
        MySettings.Default.id_utente = id_utente
        ' This is the default instance from My.Forms, so repeated calls get the same form while it
        ' has not been disposed.
        Dim main = MyProject.Forms.MainForm
        main.Show()
        Interfaccia.Attendi()
        Return main
    End Function

    ''' <summary>
    ''' Colonna reads one cell from each grid row, in row order, as text. This lets a test compare a
    ''' whole column with an array in one assertion.
    ''' </summary>
    Private Shared Function Colonna(gv As DataGridView, indice As Integer) As String()
        Return gv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(indice).Value)).ToArray
    End Function

    ''' <summary>
    ''' CambiaPassword fills the three boxes the change handler reads (old password, new password,
    ''' repeat) and then clicks the button through its handler.
    ''' </summary>
    Private Shared Sub CambiaPassword(main As MainForm, vecchia As String, nuova As String, ripeti As String)
        main.InputTextBox.Text = vecchia
        main.TextBox4.Text = nuova
        main.TextBox5.Text = ripeti
        ' The messages are cleared first, so afterwards Messaggi holds only what this one click
        ' produced. That is why callers can assert an exact one-element array.
        Interfaccia.Messaggi.Clear()
        Interfaccia.Gestore(main, "Button1_Click")
        Interfaccia.Attendi()
    End Sub

    <Fact>
    Public Sub Pannello_utente_mostra_le_pagine_e_cambia_la_password()
        ' The test opens user 502 and walks every page of the user panel. Each button must make
        ' its page visible, and each list must hold exactly the one record this user has.
        Interfaccia.Esegui(Sub()
                               Dim main = Apri("officina2", "altrapass9", "502")
                               Interfaccia.Gestore(main, "bt_main_pannelloutente_Click")
                               Assert.True(main.pn_pannelloutente.Visible)

                               Interfaccia.Gestore(main, "bt_pannelloutente_datianagrafici_Click")
                               Assert.True(main.pn_pannelloutente_datianagrafici.Visible)
                               Assert.Equal("Autofficina Bianchi Srl", main.tx_anagrafica_ragionesociale.Text)
                               Assert.Equal("Corso Italia 5", main.tx_anagrafica_indirizzo.Text)

                               Interfaccia.Gestore(main, "bt_pannelloutente_fatture_Click")
                               Assert.True(main.gv_pannelloutente_listafatture.Visible)
                               Assert.Equal({"2026/0060"}, Colonna(main.gv_pannelloutente_listafatture, 0))

                               Interfaccia.Gestore(main, "bt_pannelloutente_ordini_Click")
                               ' The orders page reuses the invoice grid, so the same grid is
                               ' checked. Its first column now holds the order code instead of the
                               ' invoice number.
                               Assert.True(main.gv_pannelloutente_listafatture.Visible)
                               Assert.Equal({"ORD-302"}, Colonna(main.gv_pannelloutente_listafatture, 0))

                               Interfaccia.Gestore(main, "bt_pannelloutente_coupon_Click")
                               Assert.True(main.gv_pannelloutente_listacoupon.Visible)
                               Assert.Equal({"CPN-05"}, Colonna(main.gv_pannelloutente_listacoupon, 0))
                               Interfaccia.Gestore(main, "bt_pannelloutente_servizi_Click")
                               Assert.Equal({"Assistenza tecnica"}, Colonna(main.gv_pannelloutente_servizi, 0))
                               Interfaccia.Gestore(main, "bt_pannelloutente_strumenti_Click")
                               ' The tools grid is checked on column 1, not column 0 as the
                               ' services grid is.
                               Assert.Equal({"Interfaccia OBD con ricerca porta"}, Colonna(main.gv_pannelloutente_strumenti, 1))

                               Interfaccia.Gestore(main, "bt_pannelloutente_download_Click")
                               Assert.True(main.pn_pannelloutente_download.Visible)
                               Interfaccia.Gestore(main, "bt_pannelloutente_assistenza_Click")
                               Assert.True(main.pn_pannelloutente_assistenza.Visible)
                               Interfaccia.Gestore(main, "bt_pannelloutente_formazione_Click")
                               Assert.True(main.pn_pannelloutente_formazione.Visible)

                               Interfaccia.Gestore(main, "bt_pannelloutente_cambiopw_Click")
                               Assert.True(main.pn_pannelloutente_cambiopw.Visible)
                               ' Two failing attempts come first: a wrong old password, then two
                               ' new passwords that differ. The verifica_utente check after them
                               ' shows that neither attempt changed the stored password.
                               CambiaPassword(main, "sbagliata", "nuovapass1", "nuovapass1")
                               Assert.Equal({"La vecchia password non è corretta"}, Interfaccia.Messaggi)
                               CambiaPassword(main, "altrapass9", "nuovapass1", "nuovapass2")
                               Assert.Equal({"Le nuove password non coincidono"}, Interfaccia.Messaggi)
                               Assert.True(generale.verifica_utente("officina2", "altrapass9"))

                               ' A successful change updates both the saved setting and the
                               ' password that verifica_utente accepts, and the old password stops
                               ' being accepted.
                               CambiaPassword(main, "altrapass9", "nuovapass1", "nuovapass1")
                               Assert.Equal({"Password cambiata con successo"}, Interfaccia.Messaggi)
                               Assert.Equal("nuovapass1", MySettings.Default.password)
                               Assert.True(generale.verifica_utente("officina2", "nuovapass1"))
                               Assert.False(generale.verifica_utente("officina2", "altrapass9"))

                               ' Changing the password back restores the credentials this test
                               ' started with, so officina2 can be opened with altrapass9 again.
                               CambiaPassword(main, "nuovapass1", "altrapass9", "altrapass9")
                               Assert.Equal({"Password cambiata con successo"}, Interfaccia.Messaggi)
                               Assert.True(generale.verifica_utente("officina2", "altrapass9"))

                               ' The exit button hides the user panel and shows the main panel
                               ' again.
                               Interfaccia.Gestore(main, "bt_pannelloutente_esci_Click")
                               Assert.True(main.pn_main.Visible)
                               Assert.False(main.pn_pannelloutente.Visible)
                           End Sub)
    End Sub

    <Fact>
    Public Sub Prodotti_albero_e_carrello_con_totale()
        Interfaccia.Esegui(Sub()
                               ' The cart table is replaced with an empty one, so the count and
                               ' total below come only from the rows added in this test.
                               variabili.dt_carrello = New DataTable
                               Dim main = Apri("officina1", "segreta123", "501")
                               ' The products panel is opened, left through the cart exit, and
                               ' opened again. The assertion that follows checks that the products
                               ' list is visible on this second opening.
                               Interfaccia.Gestore(main, "bt_main_prodotti_Click")
                               Interfaccia.Gestore(main, "bt_esci_carrello_Click")
                               Interfaccia.Gestore(main, "bt_main_prodotti_Click")
                               Assert.True(main.pn_carrello_listaprodotti.Visible)

                               Dim albero = main.treeview_carrello_categorie
                               Assert.Equal({"Interfacce", "Servizi"}, albero.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                               ' Single fails unless a level has exactly one node. This reaches
                               ' Cavi OBD and also checks the tree's shape: Interfacce, then one
                               ' child, then one grandchild.
                               Dim cavi_obd = albero.Nodes(0).Nodes.Cast(Of TreeNode).Single.Nodes.Cast(Of TreeNode).Single
                               Assert.Equal("Cavi OBD", cavi_obd.Text)
                               Assert.Equal("Banca dati", albero.Nodes(1).Nodes.Cast(Of TreeNode).Single.Text)

                               ' Setting SelectedNode in code raises the tree's selection events,
                               ' which fill the product grid for that category.
                               albero.SelectedNode = cavi_obd
                               Interfaccia.Attendi()
                               Dim prodotti = main.gv_carrellao_listaprodotti
                               Assert.Equal({"Cavo OBD 16 pin", "Cavo OBD prolunga"}, Colonna(prodotti, 0))

                               ' Row 0 is double-clicked twice and row 1 once, always on column 3.
                               ' The button then shows 2, the number of distinct products, not the
                               ' 3 clicks; the quantities appear in the cart grid below.
                               For Each riga In {0, 0, 1}
                                   Interfaccia.Gestore(main, "gv_carrellao_listaprodotti_CellDoubleClick", New DataGridViewCellEventArgs(3, riga))
                               Next
                               Assert.Equal("CARRELLO ( 2 )", main.bt_carrello.Text)
                               Assert.True(main.bt_carrello.Visible)

                               Interfaccia.Gestore(main, "bt_carrello_Click")
                               Assert.True(main.pn_carrello_cart.Visible)
                               Dim carrello = main.gv_carrello_cart_listaprodotti
                               Assert.Equal({"Cavo OBD 16 pin", "Cavo OBD prolunga"}, Colonna(carrello, 0))
                               Assert.Equal({"2", "1"}, Colonna(carrello, 2))
                               ' The expected total is formatted with the same C2 currency format,
                               ' so the comparison follows the current culture rather than a fixed
                               ' text.
                               Assert.Equal(Format(51.0, "C2"), main.lb_carrello_totale_valore.Text)

                               ' Leaving the cart returns to the main panel.
                               Interfaccia.Gestore(main, "bt_esci_carrello_Click")
                               Assert.True(main.pn_main.Visible)
                           End Sub)
    End Sub
End Class
