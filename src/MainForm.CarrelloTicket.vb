' Drives the cart and ticket screens of the main form. A category tree, built by recursion over a
' flat table, filters the product grid. Double-clicking the fourth column of that grid adds the
' product to the cart and updates the cart button, and the cart page binds dt_carrello and shows
' its total. The OK button checks the ticket fields, turns the fault grid into an HTML table and
' sends everything through generale.invia_ticket. Panel changes go through set_panel_navigazione,
' and values such as id_scheda, the selected vehicle ids and dt_fileticket are shared with the
' rest of the form.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows
Imports System.ComponentModel
Imports System.Guid
Imports System.IO
Imports System.Net.Mail
Imports System.Drawing
Imports System.Data.DataTable

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "SUBROUTINE"


    ''' <summary>
    ''' Adds, under node, every row of dt whose padre equals parent_id, then recurses with each new
    ''' node as the parent. For example, with rows (id 1, padre 0) and (id 5, padre 1), calling with
    ''' "1" and a node adds node 5 beneath it and then looks for children of 5. When node is Nothing
    ''' the rows become top-level tree nodes and no recursion follows. The padre links must form a
    ''' tree: a cycle would recurse without end.
    ''' </summary>
    Private Function sub_treeview(ByVal parent_id As String, ByRef node As TreeNode, ByVal dt As DataTable)

        dt.DefaultView.RowFilter = "padre=" & parent_id

        ' ToTable copies the filtered rows once, so the recursive calls can overwrite the shared
        ' RowFilter without changing the rows this loop walks.
        For Each dr As DataRow In dt.DefaultView.ToTable.Rows
            Dim tmp_node As New TreeNode

            If IsNothing(node) Then
                tmp_node.Text = dr("nome").ToString
                ' The node Name keeps the category id, which AfterSelect passes to get_prodotti.
                tmp_node.Name = dr("id")

                treeview_carrello_categorie.Nodes.Add(tmp_node)
            Else
                tmp_node.Text = dr("nome").ToString
                tmp_node.Name = dr("id")

                node.Nodes.Add(tmp_node)
                Call sub_treeview(dr("id"), tmp_node, dt)
            End If

        Next


    End Function

#End Region

    Private Sub bt_anagrafica_Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_anagrafica_Salva.Click

    End Sub

    Private Sub treeview_carrello_categorie_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeview_carrello_categorie.AfterSelect
        If Not IsNothing(treeview_carrello_categorie.SelectedNode) Then
            ' Columns come from the designer, not from the table returned by get_prodotti.
            gv_carrellao_listaprodotti.AutoGenerateColumns = False
            gv_carrellao_listaprodotti.DataSource = generale.get_prodotti(treeview_carrello_categorie.SelectedNode.Name)

        End If
    End Sub

    Private Sub gv_carrellao_listaprodotti_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_carrellao_listaprodotti.CellDoubleClick

        ' Header cells report row index -1 and have no bound row.
        If e.RowIndex < 0 Then Exit Sub

        Dim drv As DataRowView = gv_carrellao_listaprodotti.Rows(e.RowIndex).DataBoundItem

        ' Only column index 3 adds to the cart. A double-click in any other column just clears the
        ' selection below.
        If e.ColumnIndex = 3 Then

            ' Each double-click adds a quantity of 1, so two double-clicks add the product twice.
            aggiungi_prodotto_Carrello(drv("id"), drv("titolo"), drv("codice_prodotto"), 1, drv("prezzo"))


            If numeroprodotti_carrello() > 0 Then
                bt_carrello.Visible = True
                ' With three products in the cart, the label reads "CARRELLO ( 3 )".
                bt_carrello.Text = "CARRELLO ( " & numeroprodotti_carrello() & " )"
            Else
                bt_carrello.Visible = False
            End If
        End If


        gv_carrellao_listaprodotti.ClearSelection()

    End Sub

    Private Sub bt_esci_carrello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_esci_carrello.Click
        set_panel_navigazione(tipo_panel.SELEZIONA_MAIN)
    End Sub

    Private Sub bt_carrello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_carrello.Click
        set_pagine_carrello(tipo_pagina_Carrello.PAGINA_CARRELLO)
    End Sub

    ''' <summary>
    ''' Being Shared, the method has no Me and works on the form's default instance through
    ''' My.Forms. The total is formatted with "C2", currency with two decimals in the current
    ''' culture.
    ''' </summary>
    Public Shared Sub carica_carrello_cart()
        My.Forms.MainForm.gv_carrello_cart_listaprodotti.AutoGenerateColumns = False
        My.Forms.MainForm.gv_carrello_cart_listaprodotti.DataSource = dt_carrello
        My.Forms.MainForm.lb_carrello_totale_valore.Text = Format(somma_carrello(), "C2")

    End Sub
    Private Sub pn_carrello_cart_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pn_carrello_cart.Paint

    End Sub

    Private Sub li_elencoschede_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles li_elencoschede.DoubleClick

        ' An empty list, or no sheet selected, opens nothing.
        If li_elencoschede.SelectedIndex < 0 Then Exit Sub
        ' SelectedValue gives the sheet id, and column 1 of the selected item gives its name. Both
        ' are set before the panel switch.
        id_scheda = li_elencoschede.SelectedValue
        nome_scheda = li_elencoschede.Items.Item(li_elencoschede.SelectedIndex)(1).ToString
        set_panel_navigazione(tipo_panel.SELEZIONA_DISPLAYSCHEDA)
    End Sub

    Private Sub bt_displayscheda_allegati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_displayscheda_allegati.Click
        box_allegati.Show()
    End Sub

    Private Sub bt_selezionaauto_poweronoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_selezionaauto_poweronoff.Click
        ' The port is set up before the two requests, which are sent in this order with the same
        ' arguments.
        SET_seriale(SerialPort1)

        sendObdRequest("at IO 9 00001388", SerialPort1, False, 300, 0)
        sendObdRequest("at IO 9 ffffffff", SerialPort1, False, 300, 0)

    End Sub

    Private Sub bt_richiediscehda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_richiediscehda.Click
        set_panel_navigazione(tipo_panel.SELEZIONA_TICKET)
    End Sub

    Private Sub dp_selezionascheda_impianto_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp_selezionascheda_impianto.SelectionChangeCommitted
        ' The selected id is stored first, then the list for the current service type is reloaded.
        ' Any other service type reloads nothing.
        variabili.id_Selezionaauto_impianto = dp_selezionascheda_impianto.SelectedValue
        Select Case variabili.tipo_servizio
            Case generale.tipo_servizio.ANOMALIE
                Call datab_elenco_anomalie()
            Case generale.tipo_servizio.BANCADATI
                Call datab_elenco_bancadati()
        End Select
    End Sub

    Private Sub gv_pannellotciket_elencofile_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_pannellotciket_elencofile.CellDoubleClick

        If e.RowIndex < 0 Then Exit Sub

        Dim drv As DataRowView = gv_pannellotciket_elencofile.Rows(e.RowIndex).DataBoundItem

        If e.ColumnIndex = 0 Then

            ' Only Yes deletes. No and Cancel both leave the file in the list.
            Dim Msg As MsgBoxResult = MsgBox("Sei sicuro di voler eliminare il file " & drv("nomefile").ToString & " ?", vbYesNoCancel, "Avviso")

            Select Case Msg
                Case MsgBoxResult.Yes

                    ' Find looks the row up by primary key, so dt_fileticket must have one on id.
                    ' Setting the DataSource again refreshes the grid.
                    dt_fileticket.Rows.Find(drv("id")).Delete()
                    gv_pannellotciket_elencofile.DataSource = dt_fileticket
                Case MsgBoxResult.Cancel
            End Select
        End If

    End Sub

    Private Sub bt_master_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_master_ok.Click
        ' The OK button acts only while the ticket panel is showing.
        Select Case panel_current
            Case tipo_panel.SELEZIONA_TICKET ' CAMPI TICKET
                Call invia_ticket()
        End Select

    End Sub
    ''' <summary>
    ''' Returns True when at least one field is invalid, so callers go ahead on False. The date must
    ''' be exactly 10 characters, the chassis number exactly 17, and the description at least 20.
    ''' For example, a 16-character chassis number gives True with one message. With
    ''' visualizza_errori set and errors found, the message box appears and the button colour stays
    ''' as it was. Otherwise the button turns green when the fields are valid and red when they are
    ''' not.
    ''' </summary>
    Public Function controlla_campi_ticket(ByVal visualizza_errori As Boolean) As Boolean
        controlla_campi_ticket = False

        Dim messaggio_errori As String = ""

        If tx_pannelloticket_datiimmatricolazione.Text.Length <> 10 Then
            controlla_campi_ticket = True
            messaggio_errori = messaggio_errori & "Errore - campo 'Data Immatricolazione' obbligatorio" & vbNewLine
        End If

        If Not tx_pannelloticket_telaio.Text.Length = 17 Then
            controlla_campi_ticket = True
            messaggio_errori = messaggio_errori & "Errore - campo 'Telaio' obbligatorio (17 caratteri)" & vbNewLine
        End If

        If Not tx_pannelloticket_descrizioneprobelma.Text.Length >= 20 Then
            controlla_campi_ticket = True
            messaggio_errori = messaggio_errori & "Errore - campo 'Descrizione problema' obbligatorio (min 20 caratteri)" & vbNewLine
        End If

        If controlla_campi_ticket And visualizza_errori Then
            MsgBox(messaggio_errori, vbOKOnly)
        Else
            If Not controlla_campi_ticket Then
                bt_master_ok.BackColor = Color.Green
            Else
                bt_master_ok.BackColor = Color.Red
            End If

        End If

    End Function
    Public Sub invia_ticket()
        If Checkinternetconnection() Then


            ' The argument 1 converts to True, so errors are shown in a box, and the ticket is
            ' sent only when no field fails.
            If Not controlla_campi_ticket(1) Then

                Dim tabella_errori As String = ""
                Dim dummy As New TextBox
                tabella_errori = "<br>"
                tabella_errori = tabella_errori & "<table>"

                tabella_errori = tabella_errori & "<tr>"
                tabella_errori = tabella_errori & "<td>"
                tabella_errori = tabella_errori & "<strong>Codice Errore</strong>"
                tabella_errori = tabella_errori & "</td>"

                tabella_errori = tabella_errori & "<td>"
                tabella_errori = tabella_errori & "<strong>Centralina</strong>"
                tabella_errori = tabella_errori & "</td>"

                tabella_errori = tabella_errori & "<td>"
                tabella_errori = tabella_errori & "<strong>Descrizione</strong>"
                tabella_errori = tabella_errori & "</td>"
                tabella_errori = tabella_errori & "</tr>"

                ' With no fault rows, the table holds only the header row. Cell values are
                ' appended as they are. Column names as the designer spells them: Mono's lookup by
                ' name is case-sensitive.
                For i = 0 To (gv_pannelloticket_errori.RowCount - 1)
                    ' One HTML row per grid row, with the three cells in the same order as the
                    ' header.
                    tabella_errori = tabella_errori & "<tr>"

                    tabella_errori = tabella_errori & "<td>"
                    tabella_errori = tabella_errori & gv_pannelloticket_errori.Item("codice_errore", i).Value
                    tabella_errori = tabella_errori & "</td>"

                    tabella_errori = tabella_errori & "<td>"
                    tabella_errori = tabella_errori & gv_pannelloticket_errori.Item("Centralina", i).Value
                    tabella_errori = tabella_errori & "</td>"

                    tabella_errori = tabella_errori & "<td>"
                    tabella_errori = tabella_errori & gv_pannelloticket_errori.Item("Descrizione", i).Value
                    tabella_errori = tabella_errori & "</td>"

                    tabella_errori = tabella_errori & "</tr>"
                Next


                tabella_errori = tabella_errori & "</table>"
                tabella_errori = tabella_errori & "<br><br>"

                ' The wait cursor covers the send call, which blocks the form until it returns.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


                ' A file is attached only when exactly one is listed: its name and the result of
                ' Convertfile on its original path. With no files, or with two or more, Nothing is
                ' passed for both. The HTML fault table is appended to the problem description.
                generale.invia_ticket(id_selezionaauto_marca, _
                            id_selezionaauto_modello, _
                            id_selezionaauto_motorizzazione, _
                            id_selezionaauto_codicemotore, _
                            CInt(id_categoria_ticket), _
                            dp_ticket_impianto.SelectedValue, _
                            tx_pannelloticket_telaio.Text, _
                            tx_pannelloticket_datiimmatricolazione.Text, _
                            nome_categoria_ticket, _
                            "", _
                            If(dt_fileticket.Rows.Count = 1, dt_fileticket.Rows(0)("nomefile"), Nothing), _
                            If(dt_fileticket.Rows.Count = 1, Convertfile(dt_fileticket.Rows(0)("path_orig")), Nothing), _
                            "", _
                            tx_pannelloticket_descrizioneprobelma.Text & tabella_errori, _
                            My.Settings.id_utente.ToString, _
                            tx_pannelloticket_targa.Text.Trim, _
                            TextBox3.Text.Trim, _
                            "", _
                            "")

                ' Clearing the list after the send means the next ticket starts with no
                ' attachments.
                dt_fileticket.Rows.Clear()

                ' The shared message box is set to its finished state, with the progress bar
                ' hidden and the close button enabled, before it opens modally.
                box_messaggio.ProgressBar1.Enabled = False
                box_messaggio.ProgressBar1.Visible = False
                box_messaggio.lb_messaggio.Text = "Ticket inviato con successo"
                box_messaggio.bt_chiudi.Visible = True
                box_messaggio.bt_chiudi.Enabled = True
                box_messaggio.ShowDialog()

            End If

        Else
            MsgBox("Non sei connesso ad internet")
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
