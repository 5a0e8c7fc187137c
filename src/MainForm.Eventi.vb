' Handles the main form's user events and keeps the shared state in variabili and generale in step
' with the screen. The function grids toggle a function key in the active set kept by generale,
' then run that function, or add and remove simulated byte values. The vehicle choice is a step
' counter, variabili.stato_selezionaauto: each double-click on the list records one level and
' loads the next, and each level's button rewinds the counter to that level. Other handlers show
' the connector and identifier panels, attach one file for the ticket page, change the password,
' and fill the user panel grids and the cart category tree.
Imports NCalc
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ComponentModel

Partial Public Class MainForm
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' All three button grids (simulation, configuration, actuators) use the same rule, keyed on the
  ''' row's first field. A click in column 0 flips the function's active state, recolours the cell
  ''' and then runs the function, whichever way the flip went. Columns 2 and 3 map the base function
  ''' to its function through rel_funzione_funzionebase, then add or remove its byte value in
  ''' variabili.dt_ripetitivi. Any other column does nothing.
  ''' </summary>
  Private Sub gv_paginasimulazioni_pulsanti_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_paginasimulazioni_pulsanti.CellClick
    ' A header click reports row -1; leaving here keeps Rows(-1) from being read.
    If e.RowIndex < 0 Then Exit Sub
    ' The grid must be bound to a DataTable or DataView for this cast to work; drv(0) is the
    ' function key used by every call below.
    Dim drv As DataRowView = CType(gv_paginasimulazioni_pulsanti.Rows(e.RowIndex).DataBoundItem, DataRowView)

    If e.ColumnIndex = 0 Then
      ' The state read here decides the new colour: an active function gets the inactive fill and
      ' is removed, and an inactive one gets the active fill and is added.
      If generale.check_funzioneattiva(CStr(drv(0))) Then
        gv_paginasimulazioni_pulsanti.Rows(e.RowIndex).Cells(0).Style.BackColor = Color.FromArgb(159, 202, 197)
        Call generale.disattivafunzioneattiva(CStr(drv(0)))
      Else
        gv_paginasimulazioni_pulsanti.Rows(e.RowIndex).Cells(0).Style.BackColor = Color.FromArgb(255, 197, 99)
        Call generale.aggiungifunzioneattiva(CStr(drv(0)))
      End If
      ' Called after the active set has changed, so it runs on the state the user just chose.
      Call generale.esegui_funzione_buttononoff(CStr(drv(0)))
    End If
    ' Example: a click in column 2 on a row whose key maps to function F adds F's value to
    ' dt_ripetitivi, and a click in column 3 removes it. Column 0 is not involved.
    If e.ColumnIndex = 2 Then Call generale.simulazione_addvalorebyte(variabili.dt_ripetitivi, CStr(generale.get_funzionefromfunzionebase(CStr(drv(0)), variabili.ds_configurazione.Tables("rel_funzione_funzionebase"))))
    If e.ColumnIndex = 3 Then Call generale.simulazione_removevalorebyte(variabili.dt_ripetitivi, CStr(generale.get_funzionefromfunzionebase(CStr(drv(0)), variabili.ds_configurazione.Tables("rel_funzione_funzionebase"))))
  End Sub

  Private Sub bt_assistenza_anomalie_Click(sender As Object, e As System.EventArgs) Handles bt_assistenza_anomalie.Click
    ' The service type must be set before navigating, because the vehicle steps and the start
    ' button branch on variabili.tipo_servizio.
    variabili.tipo_servizio = generale.tipo_servizio.ANOMALIE
    Call set_panel_navigazione(generale.tipo_panel.SELEZIOANA_AUTO)
  End Sub

  Private Sub bt_assistenza_privifen_Click(sender As Object, e As System.EventArgs) Handles bt_assistenza_privifen.Click
    variabili.tipo_servizio = generale.tipo_servizio.BANCADATI
    Call set_panel_navigazione(generale.tipo_panel.SELEZIOANA_AUTO)
  End Sub

  ''' <summary>
  ''' Same toggle as the button grids, but the state is shown through the checkbox value and the
  ''' selection instead of a colour. Only column 0 reacts, and esegui_funzione_parametri runs after
  ''' every toggle.
  ''' </summary>
  Private Sub gv_listaparametri_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_listaparametri.CellClick
    If e.RowIndex < 0 Then Exit Sub
    Dim drv As DataRowView
    Dim cella As New DataGridViewCheckBoxCell

    drv = CType(gv_listaparametri.Rows(e.RowIndex).DataBoundItem, DataRowView)
    If e.ColumnIndex = 0 Then
      If generale.check_funzioneattiva(CStr(drv(0))) Then
        gv_listaparametri(e.ColumnIndex, e.RowIndex).Selected = False
        ' The value is written through CurrentCell, which must be the clicked checkbox cell for
        ' the tick to match the active set.
        gv_listaparametri.CurrentCell.Value = False
        Call generale.disattivafunzioneattiva(CStr(drv(0)))
      Else
        gv_listaparametri(e.ColumnIndex, e.RowIndex).Selected = True
        Call generale.aggiungifunzioneattiva(CStr(drv(0)))
        gv_listaparametri.CurrentCell.Value = True
      End If
      Call generale.esegui_funzione_parametri(CStr(drv(0)))
    End If
  End Sub

  ''' <summary>
  ''' Loads the connectors for the current instrument and the chosen plant, binds them to the combo
  ''' by id and name, then shows the panel. When the list is empty, nothing is selected and the
  ''' browser keeps whatever text it already had.
  ''' </summary>
  Private Sub bt_selezionaauto_connessioni_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_connessioni.Click
    pn_connessioni_strumento.Visible = True
    pn_connessioni_strumento.BringToFront()
    dt_connettori = generale.get_connettore(variabili.id_strumento, CStr(variabili.id_Selezionaauto_impianto))
    dp_connettori.DataSource = dt_connettori
    dp_connettori.ValueMember = "id"
    dp_connettori.DisplayMember = "nome"
    If dt_connettori.Rows.Count > 0 Then
      ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the first
      ' connector's description is loaded here directly.
      web_browser_connettore.DocumentText = dt_connettori.Rows(0).Item("descrizione").ToString
      dp_connettori.SelectedIndex = 0
    End If
    web_browser_connettore.Refresh()
    pn_connessioni_strumento.Refresh()
  End Sub

  ''' <summary>
  ''' Raised only when the user changes the selection. The loop finds the row whose id equals the
  ''' selected value and shows its description. A value not above zero leaves the browser unchanged.
  ''' </summary>
  Private Sub dp_connettori_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles dp_connettori.SelectionChangeCommitted
    If dp_connettori.SelectedValue > 0 Then
      For i As Integer = 0 To dt_connettori.Rows.Count - 1
        ' The comparison is late-bound between the row value and SelectedValue. If several rows
        ' share an id, the last one wins.
        If dt_connettori.Rows(i).Item("id") = dp_connettori.SelectedValue Then web_browser_connettore.DocumentText = dt_connettori.Rows(i).Item("descrizione").ToString
      Next
    End If
  End Sub

  Private Sub bt_close_panel_connettori_Click(sender As Object, e As System.EventArgs) Handles bt_close_panel_connettori.Click
    pn_connessioni_strumento.Visible = False
  End Sub

  ''' <summary>
  ''' Reveals the connection, ticket and power buttons once a plant selection changes.
  ''' </summary>
  Private Sub dp_seleziona_impianto_SelectedIndexChanged(sender As Object, e As System.EventArgs)
    bt_selezionaauto_connessioni.Visible = True
    bt_selezionaauto_apriticket.Visible = True
    bt_selezionaauto_poweronoff.Visible = True
  End Sub

  Private Sub bt_selezionaauto_apriticket_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_apriticket.Click
    ' Only switches panels; the file attachment below fills the ticket panel's file list.
    Call set_panel_navigazione(generale.tipo_panel.SELEZIONA_TICKET)
  End Sub

  ''' <summary>
  ''' The attachment table's schema is built on the first call, even if the dialog is then
  ''' cancelled. It has an auto-increment primary key id plus name, original path and content
  ''' columns.
  ''' </summary>
  Private Sub bt_selezionaauto_sfogliafile_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_sfogliafile.Click
    Dim risultato As DialogResult = OpenFileDialog1.ShowDialog()

    If variabili.dt_fileticket.Columns.Count = 0 Then
      Dim chiavi(1) As DataColumn
      variabili.dt_fileticket.Columns.Add("id")
      variabili.dt_fileticket.Columns("id").AutoIncrement = True
      variabili.dt_fileticket.Columns.Add("nomefile")
      variabili.dt_fileticket.Columns.Add("path_orig")
      variabili.dt_fileticket.Columns.Add("stream")
      chiavi(0) = variabili.dt_fileticket.Columns("id")
      variabili.dt_fileticket.PrimaryKey = chiavi
    End If

    If risultato = DialogResult.OK Then
      Dim percorso As String = OpenFileDialog1.FileName
      Dim dimensione As Long = New System.IO.FileInfo(OpenFileDialog1.FileName).Length
      ' The limit is 10,000,000 bytes. Example: a file of 10,485,760 bytes is over it and is
      ' refused with a message.
      If dimensione > 10000000 Then
        MsgBox("Il file selezionato supera i 10Mb", MsgBoxStyle.OkOnly)
        percorso = ""
      Else
        ' Only one attachment is allowed: once a row exists, each further pick only shows the
        ' message, until the rows are removed.
        If variabili.dt_fileticket.Rows.Count = 0 Then
          Dim rw As DataRow = variabili.dt_fileticket.NewRow
          rw.Item("nomefile") = System.IO.Path.GetFileName(percorso.ToString)
          rw.Item("path_orig") = percorso
          rw.Item("stream") = Convertfile(percorso.ToString)
          ' A file that can't be read (the message is shown) is not attached.
          If rw.IsNull("stream") Then Exit Sub
          variabili.dt_fileticket.Rows.Add(rw)
          ' A green panel signals that a file is attached; it changes only after the row is
          ' actually added.
          Panel2.BackColor = Color.Green
          ' With automatic columns off, the grid shows only the columns defined on it, bound to
          ' the same shared table.
          gv_pannellotciket_elencofile.AutoGenerateColumns = False
          gv_pannellotciket_elencofile.DataSource = variabili.dt_fileticket
        Else
          MsgBox("è possibile allegare solo 1 file!", MsgBoxStyle.OkOnly)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Reads the whole file into memory and returns its bytes. Any exception is shown in a message
  ''' box and yields Nothing, which the caller treats as a failed read.
  ''' </summary>
  Private Function Convertfile(filename As String) As Byte()
    Dim risultato() As Byte = Nothing

    Try
      Dim nomefile As String = System.IO.Path.GetFileName(filename)
      Dim info As New System.IO.FileInfo(filename)
      Dim lunghezza As Long = info.Length
      Dim dimensione_mb As Double = info.Length / 1000000.0
      Dim fs As New System.IO.FileStream(filename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
      Dim br As New System.IO.BinaryReader(fs)
      ' The Integer conversion holds because the caller refuses files over 10,000,000 bytes.
      ' ReadBytes returns fewer bytes if the stream ends early.
      Dim dati() As Byte = br.ReadBytes(CInt(lunghezza))
      br.Close()
      fs.Close()
      fs.Dispose()
      risultato = dati
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Upload Error")
    End Try

    Return risultato
  End Function

  ''' <summary>
  ''' Shows the extended description of the current identifier in a browser panel. Ids of zero or
  ''' less do nothing.
  ''' </summary>
  Private Sub lb_identificazione_impianto_Click(sender As Object, e As System.EventArgs) Handles lb_identificazione_impianto.Click
    Dim vista As DataView

    If variabili.id_identificativo_impianto > 0 Then
      vista = New DataView
      ' This sets the filter on the table's shared DefaultView, so it stays in place for anyone
      ' else using that view. Example: id 7 gives the filter "id=7".
      variabili.ds_configurazione.Tables("impianto_identificativi").DefaultView.RowFilter = "id=" & variabili.id_identificativo_impianto
      vista = variabili.ds_configurazione.Tables("impianto_identificativi").DefaultView
      For Each rw As DataRow In vista.ToTable.Rows
        ' Blank descriptions are skipped, and if several rows match, the last non-blank one is
        ' shown. The panel opens even when no description was found.
        If rw.Item("descrizione_estesa").ToString.Trim <> "" Then WebBrowser_descrizioneidentificativo.DocumentText = rw.Item("descrizione_estesa").ToString
      Next
      pn_boxidentificativi.Visible = True
      pn_boxidentificativi.BringToFront()
    End If
  End Sub

  Private Sub bt_close_identificativi_Click(sender As Object, e As System.EventArgs) Handles bt_close_identificativi.Click
    pn_boxidentificativi.Visible = False
    ' Sending the panel back as well as hiding it keeps it from staying in front of other panels.
    pn_boxidentificativi.SendToBack()
  End Sub

  ''' <summary>
  ''' The counter holds how many levels are already chosen, so it is incremented first and the new
  ''' value picks the level being chosen. Example: with the counter at 2 (model chosen, engines
  ''' listed), a double-click makes it 3, stores the engine id and loads the engine code list. A
  ''' selected value not above zero is ignored.
  ''' </summary>
  Private Sub listview_elencoauto_DoubleClick(sender As Object, e As System.EventArgs) Handles listview_elencoauto.DoubleClick
    If listview_elencoauto.SelectedValue > 0 Then
      variabili.stato_selezionaauto = variabili.stato_selezionaauto + 1
      Select Case variabili.stato_selezionaauto
        ' The counter reaches 0 only if it was -1 before; this branch then behaves exactly like
        ' level 1.
        Case 0
          bt_selezionaauto_marca.Visible = True
          variabili.stato_selezionaauto = 1
          variabili.id_selezionaauto_marca = CInt(listview_elencoauto.SelectedValue)
          ' Column 1 of the selected row is the text shown on the level's button and kept as the
          ' level's name.
          bt_selezionaauto_marca.Text = CType(listview_elencoauto.SelectedItem, DataRowView).Row(1).ToString
          variabili.nome_selezionaauto_marca = bt_selezionaauto_marca.Text
          Call datab_selezionaauto(variabili.id_selezionaauto_marca, generale.tipo_richiesta.MODELLO)
        Case 1
          bt_selezionaauto_marca.Visible = True
          variabili.stato_selezionaauto = 1
          variabili.id_selezionaauto_marca = CInt(listview_elencoauto.SelectedValue)
          bt_selezionaauto_marca.Text = CType(listview_elencoauto.SelectedItem, DataRowView).Row(1).ToString
          variabili.nome_selezionaauto_marca = bt_selezionaauto_marca.Text
          Call datab_selezionaauto(variabili.id_selezionaauto_marca, generale.tipo_richiesta.MODELLO)
        Case 2
          bt_selezionaauto_modello.Visible = True
          variabili.stato_selezionaauto = 2
          variabili.id_selezionaauto_modello = CInt(listview_elencoauto.SelectedValue)
          bt_selezionaauto_modello.Text = CType(listview_elencoauto.SelectedItem, DataRowView).Row(1).ToString
          Call datab_selezionaauto(variabili.id_selezionaauto_modello, generale.tipo_richiesta.MOTORIZZAZIONE)
          variabili.nome_selezionaauto_modello = bt_selezionaauto_modello.Text
        Case 3
          bt_selezionaauto_motorizzazione.Visible = True
          variabili.stato_selezionaauto = 3
          variabili.id_selezionaauto_motorizzazione = CInt(listview_elencoauto.SelectedValue)
          bt_selezionaauto_motorizzazione.Text = CType(listview_elencoauto.SelectedItem, DataRowView).Row(1).ToString
          Call datab_selezionaauto(variabili.id_selezionaauto_motorizzazione, generale.tipo_richiesta.CODICE_MOTORE)
          variabili.nome_selezionaauto_motorizzazione = bt_selezionaauto_motorizzazione.Text
        Case 4
          bt_selezionaauto_codicemotore.Visible = True
          variabili.stato_selezionaauto = 4
          variabili.id_selezionaauto_codicemotore = CInt(listview_elencoauto.SelectedValue)
          bt_selezionaauto_codicemotore.Text = CType(listview_elencoauto.SelectedItem, DataRowView).Row(1).ToString
          variabili.nome_selezionaauto_codicemotore = bt_selezionaauto_codicemotore.Text
          ' Engine code is the last step for ANOMALIE and BANCADATI, which go straight to the
          ' cards panel. Only STRUMENTI goes on to the system and plant levels.
          If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then Call datab_selezionaauto(variabili.id_selezionaauto_codicemotore, generale.tipo_richiesta.SISTEMA)
          If variabili.tipo_servizio = generale.tipo_servizio.ANOMALIE Then Call set_panel_navigazione(generale.tipo_panel.SELEZIONA_SCHEDE)
          If variabili.tipo_servizio = generale.tipo_servizio.BANCADATI Then Call set_panel_navigazione(generale.tipo_panel.SELEZIONA_SCHEDE)
        Case 5
          bt_Selezionauato_sistema.Visible = True
          variabili.stato_selezionaauto = 5
          variabili.id_Selezionaauto_sistema = CInt(listview_elencoauto.SelectedValue)
          bt_Selezionauato_sistema.Text = CType(listview_elencoauto.SelectedItem, DataRowView).Row(1).ToString
          Call datab_selezionaauto(variabili.id_Selezionaauto_sistema, generale.tipo_richiesta.IMPIANTO)
          variabili.nome_Selezionaauto_sistema = bt_Selezionauato_sistema.Text
        Case 6
          bt_selezionaauto_impianto.Visible = True
          variabili.stato_selezionaauto = 6
          variabili.id_Selezionaauto_impianto = CInt(listview_elencoauto.SelectedValue)
          bt_selezionaauto_impianto.Text = CType(listview_elencoauto.SelectedItem, DataRowView).Row(1).ToString
          variabili.nome_Selezionaauto_impianto = bt_selezionaauto_impianto.Text
          ' Connections and ticket are offered for every service. The start button's label and the
          ' power button depend on the service, matching the routing in
          ' bt_selezionaauto_avvia_Click.
          bt_selezionaauto_connessioni.Visible = True
          bt_selezionaauto_apriticket.Visible = True
          If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then
            bt_selezionaauto_connessioni.Visible = True
            bt_selezionaauto_avvia.Visible = True
            bt_selezionaauto_poweronoff.Visible = True
            bt_selezionaauto_avvia.Text = "AVVIA STRUMENTO"
          Else
            bt_selezionaauto_avvia.Visible = True
            bt_selezionaauto_avvia.Text = "CERCA"
          End If
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Each level button rewinds the counter to the level before its own, hides every later button
  ''' and reloads that level's list from the parent id. Example: brand sets 0 and reloads brands, so
  ''' the next double-click picks a brand again.
  ''' </summary>
  Private Sub bt_selezionaauto_marca_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_marca.Click
    variabili.stato_selezionaauto = 0
    bt_selezionaauto_modello.Visible = False
    bt_selezionaauto_motorizzazione.Visible = False
    bt_selezionaauto_codicemotore.Visible = False
    bt_Selezionauato_sistema.Visible = False
    bt_selezionaauto_impianto.Visible = False
    bt_selezionaauto_avvia.Visible = False
    bt_selezionaauto_connessioni.Visible = False
    bt_selezionaauto_apriticket.Visible = False
    bt_selezionaauto_poweronoff.Visible = False
    Call datab_selezionaauto(0, generale.tipo_richiesta.MARCA)
  End Sub

  ''' <summary>
  ''' Example: with the counter at 1 and the model list shown, a double-click makes it 2 and picks a
  ''' model.
  ''' </summary>
  Private Sub bt_selezionaauto_modello_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_modello.Click
    variabili.stato_selezionaauto = 1
    bt_selezionaauto_motorizzazione.Visible = False
    bt_selezionaauto_codicemotore.Visible = False
    bt_Selezionauato_sistema.Visible = False
    bt_selezionaauto_impianto.Visible = False
    bt_selezionaauto_avvia.Visible = False
    bt_selezionaauto_connessioni.Visible = False
    bt_selezionaauto_apriticket.Visible = False
    bt_selezionaauto_poweronoff.Visible = False
    Call datab_selezionaauto(variabili.id_selezionaauto_marca, generale.tipo_richiesta.MODELLO)
  End Sub

  Private Sub bt_selezionaauto_motorizzazione_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_motorizzazione.Click
    variabili.stato_selezionaauto = 2
    bt_selezionaauto_codicemotore.Visible = False
    bt_Selezionauato_sistema.Visible = False
    bt_selezionaauto_impianto.Visible = False
    bt_selezionaauto_avvia.Visible = False
    bt_selezionaauto_connessioni.Visible = False
    bt_selezionaauto_apriticket.Visible = False
    bt_selezionaauto_poweronoff.Visible = False
    Call datab_selezionaauto(variabili.id_selezionaauto_modello, generale.tipo_richiesta.MOTORIZZAZIONE)
  End Sub

  ''' <summary>
  ''' Reloads the engine codes of the stored engine; the next double-click makes the counter 4, so
  ''' the engine code branch runs again.
  ''' </summary>
  Private Sub bt_selezionaauto_codicemotore_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_codicemotore.Click
    variabili.stato_selezionaauto = 3
    bt_Selezionauato_sistema.Visible = False
    bt_selezionaauto_impianto.Visible = False
    bt_selezionaauto_avvia.Visible = False
    bt_selezionaauto_connessioni.Visible = False
    bt_selezionaauto_apriticket.Visible = False
    bt_selezionaauto_poweronoff.Visible = False
    Call datab_selezionaauto(variabili.id_selezionaauto_motorizzazione, generale.tipo_richiesta.CODICE_MOTORE)
  End Sub

  Private Sub bt_Selezionauato_sistema_Click(sender As Object, e As System.EventArgs) Handles bt_Selezionauato_sistema.Click
    variabili.stato_selezionaauto = 4
    ' Unlike the buttons before it, this one hides itself together with the later ones.
    bt_Selezionauato_sistema.Visible = False
    bt_selezionaauto_impianto.Visible = False
    bt_selezionaauto_avvia.Visible = False
    bt_selezionaauto_connessioni.Visible = False
    bt_selezionaauto_apriticket.Visible = False
    bt_selezionaauto_poweronoff.Visible = False
    Call datab_selezionaauto(variabili.id_selezionaauto_codicemotore, generale.tipo_richiesta.SISTEMA)
  End Sub

  ''' <summary>
  ''' Rewinds to the plant list of the stored system and leaves the system button showing, so the
  ''' user can still step back one more level.
  ''' </summary>
  Private Sub bt_selezionaauto_impianto_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_impianto.Click
    variabili.stato_selezionaauto = 5
    bt_Selezionauato_sistema.Visible = True
    bt_selezionaauto_impianto.Visible = False
    bt_selezionaauto_avvia.Visible = False
    bt_selezionaauto_connessioni.Visible = False
    bt_selezionaauto_apriticket.Visible = False
    bt_selezionaauto_poweronoff.Visible = False
    Call datab_selezionaauto(variabili.id_Selezionaauto_sistema, generale.tipo_richiesta.IMPIANTO)
  End Sub

  ''' <summary>
  ''' Same service test as the last vehicle step: STRUMENTI opens the instrument home, and every
  ''' other service opens the cards.
  ''' </summary>
  Private Sub bt_selezionaauto_avvia_Click(sender As Object, e As System.EventArgs) Handles bt_selezionaauto_avvia.Click
    If variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI Then
      Call set_panel_navigazione(generale.tipo_panel.SELEZIONA_HOMESTURMENTO)
    Else
      Call set_panel_navigazione(generale.tipo_panel.SELEZIONA_SCHEDE)
    End If
  End Sub

  Private Sub main_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Closing the main form ends the whole application, including any other open forms; the
    ' closing that Application.Exit raises itself does not call it again.
    If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
  End Sub

  Private Sub gv_paginaconfigurazioni_pulsanti_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_paginaconfigurazioni_pulsanti.CellClick
    If e.RowIndex < 0 Then Exit Sub
    Dim drv As DataRowView = CType(gv_paginaconfigurazioni_pulsanti.Rows(e.RowIndex).DataBoundItem, DataRowView)

    If e.ColumnIndex = 0 Then
      If generale.check_funzioneattiva(CStr(drv(0))) Then
        gv_paginaconfigurazioni_pulsanti.Rows(e.RowIndex).Cells(0).Style.BackColor = Color.FromArgb(159, 202, 197)
        Call generale.disattivafunzioneattiva(CStr(drv(0)))
      Else
        gv_paginaconfigurazioni_pulsanti.Rows(e.RowIndex).Cells(0).Style.BackColor = Color.FromArgb(255, 197, 99)
        Call generale.aggiungifunzioneattiva(CStr(drv(0)))
      End If
      Call generale.esegui_funzione_buttononoff(CStr(drv(0)))
    End If
    If e.ColumnIndex = 2 Then Call generale.simulazione_addvalorebyte(variabili.dt_ripetitivi, CStr(generale.get_funzionefromfunzionebase(CStr(drv(0)), variabili.ds_configurazione.Tables("rel_funzione_funzionebase"))))
    If e.ColumnIndex = 3 Then Call generale.simulazione_removevalorebyte(variabili.dt_ripetitivi, CStr(generale.get_funzionefromfunzionebase(CStr(drv(0)), variabili.ds_configurazione.Tables("rel_funzione_funzionebase"))))
  End Sub

  ''' <summary>
  ''' DoWork runs on a background thread. RunWorkerCompleted is raised back on the thread that
  ''' started the worker when that thread has a synchronization context, such as the form's thread.
  ''' </summary>
  Private Sub BackgroundWorker_loading_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker_loading.DoWork
    Call attiva_loading()
  End Sub

  Private Sub BackgroundWorker_loading_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker_loading.RunWorkerCompleted
    Call disattiva_loading()
  End Sub

  Private Sub gv_paginaattuatori_pulsanti_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_paginaattuatori_pulsanti.CellClick
    If e.RowIndex < 0 Then Exit Sub
    Dim drv As DataRowView = CType(gv_paginaattuatori_pulsanti.Rows(e.RowIndex).DataBoundItem, DataRowView)

    If e.ColumnIndex = 0 Then
      If generale.check_funzioneattiva(CStr(drv(0))) Then
        gv_paginaattuatori_pulsanti.Rows(e.RowIndex).Cells(0).Style.BackColor = Color.FromArgb(159, 202, 197)
        Call generale.disattivafunzioneattiva(CStr(drv(0)))
      Else
        gv_paginaattuatori_pulsanti.Rows(e.RowIndex).Cells(0).Style.BackColor = Color.FromArgb(255, 197, 99)
        Call generale.aggiungifunzioneattiva(CStr(drv(0)))
      End If
      Call generale.esegui_funzione_buttononoff(CStr(drv(0)))
    End If
    If e.ColumnIndex = 2 Then Call generale.simulazione_addvalorebyte(variabili.dt_ripetitivi, CStr(generale.get_funzionefromfunzionebase(CStr(drv(0)), variabili.ds_configurazione.Tables("rel_funzione_funzionebase"))))
    If e.ColumnIndex = 3 Then Call generale.simulazione_removevalorebyte(variabili.dt_ripetitivi, CStr(generale.get_funzionefromfunzionebase(CStr(drv(0)), variabili.ds_configurazione.Tables("rel_funzione_funzionebase"))))
  End Sub

  Private Sub gv_paginaattuatori_pulsanti_SelectionChanged(sender As Object, e As System.EventArgs) Handles gv_paginaattuatori_pulsanti.SelectionChanged
    ' Clearing each selection keeps the selection highlight from covering the colours that
    ' CellClick sets on the cells.
    gv_paginaattuatori_pulsanti.ClearSelection()
  End Sub

  Private Sub gv_paginaconfigurazioni_pulsanti_SelectionChanged(sender As Object, e As System.EventArgs) Handles gv_paginaconfigurazioni_pulsanti.SelectionChanged
    gv_paginaconfigurazioni_pulsanti.ClearSelection()
  End Sub

  ''''''''''''''''''''''''''''''''''''''''''
  ' EVENTI SU PANNELLO UTENTE
  ''''''''''''''''''''''''''''''''''''''''''
  Private Sub bt_pannelloutente_datianagrafici_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_datianagrafici.Click
    ' Each user panel button only chooses a page through set_pagine_pannelloutente.
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_DATIANAGRAFICI)
  End Sub


  Private Sub bt_pannelloutente_cambiopw_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_cambiopw.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_CAMBIOPW)
  End Sub


  Private Sub bt_pannelloutente_fatture_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_fatture.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_FATTURE)
  End Sub


  Private Sub bt_pannelloutente_coupon_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_coupon.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_COUPON)
  End Sub


  Private Sub bt_pannelloutente_servizi_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_servizi.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_SERVIZI)
  End Sub


  Private Sub bt_pannelloutente_strumenti_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_strumenti.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_STRUMENTI)
  End Sub


  Private Sub bt_pannelloutente_ordini_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_ordini.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_ORDINI)
  End Sub


  Private Sub bt_pannelloutente_download_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_download.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_DOWNLOAD)
  End Sub

  Private Sub bt_pannelloutente_assistenza_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_assistenza.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_ASSISTENZA)
  End Sub

  Private Sub bt_pannelloutente_formazione_Click(sender As Object, e As System.EventArgs) Handles bt_pannelloutente_formazione.Click
    Call set_pagine_pannelloutente(generale.tipo_pannelloutente.PANNELLOUTENTE_FORMAZIONE)
  End Sub

  Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
    ' The checks run in order: the old password against the saved setting, then the two new
    ' entries against each other, and only then the remote change.
    If InputTextBox.Text <> My.Settings.password Then
      MsgBox("La vecchia password non è corretta")
    ElseIf TextBox4.Text <> TextBox5.Text Then
      MsgBox("Le nuove password non coincidono")
    ElseIf pannello_utente.get_pannelloutente_cambiopw(TextBox4.Text) Then
      ' The local setting is saved only when the remote change reports success. My.Settings and
      ' My.MySettings.Default are the same settings object.
      My.MySettings.Default.password = TextBox4.Text
      My.MySettings.Default.Save()
      MsgBox("Password cambiata con successo")
    Else
      MsgBox("Password non cambiata")
    End If
  End Sub
  ''' <summary>
  ''' Copies the user's data into the text boxes. Each row overwrites the previous one, so the last
  ''' row wins, and an empty table leaves the boxes as they were.
  ''' </summary>
  Public Sub carica_pannelloutente_datianagrafici()
    Dim dt As DataTable
    Dim rw As DataRow

    dt = pannello_utente.get_pannelloutente_datianagrafici
    For Each rw In dt.Rows
      tx_anagrafica_ragionesociale.Text = rw.Item("ragione_sociale").ToString
      tx_anagrafica_paratitaiva.Text = rw.Item("piva").ToString
      tx_anagrafica_codicefiscale.Text = rw.Item("cf_piva").ToString
      tx_anagrafica_email.Text = rw.Item("email").ToString
      tx_anagrafica_nome.Text = rw.Item("nome").ToString
      tx_anagrafrica_cognome.Text = rw.Item("cognome").ToString
      tx_anagrafica_indirizzo.Text = rw.Item("indirizzo").ToString
      tx_anagrafica_cap.Text = rw.Item("cap").ToString
      tx_anagrafica_telefono.Text = rw.Item("telefono").ToString
      tx_anagrafica_cellulare.Text = rw.Item("cellulare").ToString

    Next

    dt.Dispose()
  End Sub

  Public Sub carica_pannelloutente_fatture()
    Dim ds As DataSet

    ' The grid binds to the table named "fatture". If the dataset has no such table, Tables
    ' returns Nothing and the grid shows no rows.
    ds = pannello_utente.get_pannelloutente_fatture
    gv_pannelloutente_listafatture.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
    gv_pannelloutente_listafatture.AutoGenerateColumns = False
    gv_pannelloutente_listafatture.DataSource = ds.Tables("fatture")

  End Sub

  ''' <summary>
  ''' The coupon, services and instruments pages use the same binding: the returned table replaces
  ''' the grid's source, with alternate rows shaded and only the grid's defined columns shown.
  ''' </summary>
  Public Sub carica_pannelloutente_coupon()
    Dim dt As DataTable

    dt = pannello_utente.get_pannelloutente_coupon
    gv_pannelloutente_listacoupon.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
    gv_pannelloutente_listacoupon.AutoGenerateColumns = False
    gv_pannelloutente_listacoupon.DataSource = dt
  End Sub

  Public Sub carica_pannelloutente_servizi()
    Dim dt As DataTable

    dt = pannello_utente.get_pannelloutente_servizi
    gv_pannelloutente_servizi.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
    gv_pannelloutente_servizi.AutoGenerateColumns = False
    gv_pannelloutente_servizi.DataSource = dt
  End Sub

  Public Sub carica_pannelloutente_strumenti()
    Dim dt As DataTable

    dt = pannello_utente.get_pannelloutente_strumenti
    gv_pannelloutente_strumenti.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
    gv_pannelloutente_strumenti.AutoGenerateColumns = False
    gv_pannelloutente_strumenti.DataSource = dt
  End Sub

  Public Sub carica_pannelloutente_ordini()
    Dim ds As DataSet

    ds = pannello_utente.get_pannelloutente_ordini
    ' Orders are bound to the invoice grid, which the orders page shows, replacing whatever list
    ' it was showing.
    gv_pannelloutente_listafatture.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
    gv_pannelloutente_listafatture.AutoGenerateColumns = False
    ' As with invoices, a missing "ordini" table leaves the grid with no rows.
    gv_pannelloutente_listafatture.DataSource = ds.Tables("ordini")

  End Sub

  ''' <summary>
  ''' Rebuilds the cart category tree. Categories whose padre is 0 become root nodes, and
  ''' sub_treeview receives the whole table to add each root's children.
  ''' </summary>
  Public Sub carica_carrello()
    Dim dt As DataTable
    Dim rw As DataRow
    Dim nodo_categ As TreeNode

    dt = generale.get_categoriaprodotti

    ' The filter is set on the returned table's DefaultView, and ToTable copies the matching rows.
    ' The loop therefore walks a snapshot taken before any sub_treeview call runs.
    dt.DefaultView.RowFilter = "padre=0"
    ' Clearing first keeps a repeated load from adding the categories twice.
    treeview_carrello_categorie.Nodes.Clear()
    For Each rw In dt.DefaultView.ToTable.Rows
      nodo_categ = New TreeNode
      nodo_categ.Text = rw.Item("nome").ToString
      ' The node's Name holds the category id as text, so the node can be found again by id.
      nodo_categ.Name = CStr(rw.Item("id"))
      Call sub_treeview(CStr(rw.Item("id")), nodo_categ, dt)
      treeview_carrello_categorie.Nodes.Add(nodo_categ)

    Next


  End Sub


End Class
