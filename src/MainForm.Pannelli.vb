' Fills the panels that follow a vehicle choice: vehicle selection, the sheet list filtered by a
' chain of category combo boxes, the ticket form with its tree of systems, the sheet display and
' the instrument home page. The panels share state through variabili: the service type, the chosen
' brand, model, engine, engine code, system and plant (ids and names), and tables such as
' dt_Categoria and dt_elencoschede that one routine fills and a later event handler reads.
' Category combos are chained by name: carica_pannello_selezionaschede adds the first level as
' "combobox_N", and comboBox_SelectionChangeCommitted reads N back from the sender, drops deeper
' levels, adds the next one and queries the sheet list again. In the ticket tree, checking a node
' unchecks its ancestors and descendants and reloads the plant list for that system.
Imports NCalc
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports system.Threading
Imports System.CodeDom
Imports System.IO.Ports
Imports System.IO
Imports System.ServiceModel
Imports System.Media


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub carica_pannello_selezionaauto()
        
        ' The selection state is reset only when arriving from a different panel.
        Select Case variabili.tipo_servizio
            Case generale.tipo_servizio.BANCADATI
                If variabili.panel_precedente <> generale.tipo_panel.SELEZIOANA_AUTO Then
                    variabili.stato_selezionaauto = 0
                End If
            Case generale.tipo_servizio.ANOMALIE
                If variabili.panel_precedente <> generale.tipo_panel.SELEZIOANA_AUTO Then
                    variabili.stato_selezionaauto = 0
                End If
            Case generale.tipo_servizio.STRUMENTI
                If variabili.panel_precedente <> generale.tipo_panel.SELEZIOANA_AUTO Then
                    variabili.stato_selezionaauto = 0
                End If
            Case generale.tipo_servizio.TICKET
                If variabili.panel_precedente <> generale.tipo_panel.SELEZIOANA_AUTO Then
                    variabili.stato_selezionaauto = 0
                End If
        End Select
        ' On a fresh arrival, the buttons for every later step are hidden and datab_selezionaauto
        ' starts again from the brand list (parent id 0). Coming back from the selection panel
        ' itself keeps both the buttons and the state.
        If variabili.panel_precedente <> generale.tipo_panel.SELEZIOANA_AUTO Then

            bt_selezionaauto_marca.Visible = False
            bt_selezionaauto_modello.Visible = False
            bt_selezionaauto_motorizzazione.Visible = False
            bt_selezionaauto_codicemotore.Visible = False
            bt_Selezionauato_sistema.Visible = False
            bt_selezionaauto_impianto.Visible = False
            bt_selezionaauto_avvia.Visible = False
            bt_selezionaauto_connessioni.Visible = False
            bt_selezionaauto_poweronoff.Visible = False
            datab_selezionaauto(0, generale.tipo_richiesta.MARCA)
        End If
        
    End Sub
    ''' <summary>
    ''' Empties the sheet list and the combo panel and sets system and plant to 0, so the first
    ''' query covers every system and plant of the chosen vehicle. Both service branches build the
    ''' same first combo level; they differ only in the category source and in the list loader they
    ''' call.
    ''' </summary>
    Private Sub carica_pannello_selezionaschede()
        If Not IsNothing(variabili.dt_elencoschede) Then
            variabili.dt_elencoschede.Rows.Clear()
        End If
        pn_paginaselezioneschede_sistema.Controls.Clear()
        variabili.id_Selezionaauto_sistema = 0
        variabili.id_Selezionaauto_impianto = 0
        Select Case variabili.tipo_servizio
            Case generale.tipo_servizio.BANCADATI
                ' Kept in variabili because comboBox_SelectionChangeCommitted filters this table's
                ' DefaultView again to build each child level.
                variabili.dt_Categoria = generale.get_bancadaticategoria
                Dim combo As New ComboBox
                Dim dv As DataView
                Dim dtTemp As DataTable
                Dim row As DataRow = variabili.dt_Categoria.NewRow
                row("id") = 0
                row("padre") = 0
                row("nome") = "***Tutte le schede***"
                ' The "all sheets" row has padre 0, so the padre=0 filter below puts it at the top
                ' of the root categories.
                variabili.dt_Categoria.Rows.InsertAt(row, 0)
                dv = variabili.dt_Categoria.DefaultView
                dv.RowFilter = "padre=0"
                ' ToTable copies the filtered rows, so the combo keeps its list when the same
                ' DefaultView is filtered again for deeper levels.
                dtTemp = dv.ToTable
                combo.DrawMode = Windows.Forms.DrawMode.Normal
                combo.Font = New System.Drawing.Font("Arial", 10)
                ' The "_" before the index is what comboBox_SelectionChangeCommitted splits on to find
                ' the level.
                combo.Name = "combobox_" & _comboIndex
                ' Added to the panel before binding: Mono's ComboBox leaves a list bound before
                ' it has a parent empty.
                pn_paginaselezioneschede_sistema.Controls.Add(combo)
                combo.DataSource = dtTemp
                combo.DisplayMember = "nome"
                combo.ValueMember = "id"
                ' Width comes from the longest entry as measured by setWidth_comboBox, plus 10
                ' pixels of padding.
                combo.Width = generale.setWidth_comboBox(dtTemp) + 10
                combo.DropDownStyle = ComboBoxStyle.DropDown
                combo.Visible = True
                combo.Location = New Point(20, 220)
                AddHandler combo.SelectionChangeCommitted, AddressOf comboBox_SelectionChangeCommitted
                _comboIndex += 1
                ' Queries with the system and plant just reset to 0.
                datab_elenco_bancadati()
            Case generale.tipo_servizio.ANOMALIE
                variabili.dt_Categoria = generale.get_sistema
                Dim combo As New ComboBox
                Dim dv As DataView
                Dim dtTemp As DataTable
                Dim row As DataRow = variabili.dt_Categoria.NewRow
                row("id") = 0
                row("padre") = 0
                row("nome") = "***Tutte le schede***"
                variabili.dt_Categoria.Rows.InsertAt(row, 0)
                dv = variabili.dt_Categoria.DefaultView
                dv.RowFilter = "padre=0"
                dtTemp = dv.ToTable
                combo.DrawMode = Windows.Forms.DrawMode.Normal
                combo.Font = New System.Drawing.Font("Arial", 10)
                combo.Name = "combobox_" & _comboIndex
                pn_paginaselezioneschede_sistema.Controls.Add(combo)
                combo.DataSource = dtTemp
                combo.DisplayMember = "nome"
                combo.ValueMember = "id"
                combo.Width = generale.setWidth_comboBox(dtTemp) + 10
                combo.DropDownStyle = ComboBoxStyle.DropDown
                combo.Visible = True
                combo.Location = New Point(20, 220)
                AddHandler combo.SelectionChangeCommitted, AddressOf comboBox_SelectionChangeCommitted
                _comboIndex += 1
                datab_elenco_anomalie()
        End Select

    End Sub

    ''' <summary>
    ''' Queries fault sheets for the four vehicle ids plus system and plant; a 0 in either of the
    ''' last two comes from the resets above. An empty result gets one placeholder row with id 0,
    ''' whose two-line message (split by vbCrLf) needs the taller 44-pixel items; real results use
    ''' 23.
    ''' </summary>
    Public Sub datab_elenco_anomalie()
        variabili.dt_elencoschede = generale.get_anomalie(variabili.id_selezionaauto_marca, variabili.id_selezionaauto_modello, variabili.id_selezionaauto_motorizzazione, variabili.id_selezionaauto_codicemotore, variabili.id_Selezionaauto_sistema, variabili.id_Selezionaauto_impianto)
        If variabili.dt_elencoschede.Rows.Count = 0 Then
            Dim tblRow As DataRow = variabili.dt_elencoschede.NewRow()
            tblRow("id") = 0
            tblRow("nome") = "Gentile " & My.Settings.nome_cliente & " nessuna anomalia ancora presente per la sua selezione, può comunque richiedere la risoluzione " & vbCrLf & " del problema inviando un ticket premendo il tasto ""Richiedi scheda"""
            li_elencoschede.ItemHeight = 44
            variabili.dt_elencoschede.Rows.Add(tblRow)
        Else
            li_elencoschede.ItemHeight = 23
        End If
        ' The list shows "nome" and returns "id"; the placeholder's id 0 marks it apart from real
        ' sheets.
        li_elencoschede.DataSource = variabili.dt_elencoschede
        li_elencoschede.ValueMember = "id"
        li_elencoschede.DisplayMember = "nome"
    End Sub

    ''' <summary>
    ''' Same flow as datab_elenco_anomalie, with the data bank query and its own placeholder text.
    ''' </summary>
    Public Sub datab_elenco_bancadati()
        ' The fifth argument, 0, is the category slot; comboBox_SelectionChangeCommitted fills it with
        ' the selected category.
        variabili.dt_elencoschede = generale.get_bancadati(variabili.id_selezionaauto_marca, variabili.id_selezionaauto_modello, variabili.id_selezionaauto_motorizzazione, variabili.id_selezionaauto_codicemotore, 0, variabili.id_Selezionaauto_sistema, variabili.id_Selezionaauto_impianto)
        If variabili.dt_elencoschede.Rows.Count = 0 Then
            Dim tblRow As DataRow = variabili.dt_elencoschede.NewRow()
            tblRow("id") = 0
            tblRow("nome") = "Gentile " & My.Settings.nome_cliente & " nessuna Banca dati ancora presente per la sua selezione, può comunque richiedere la risoluzione " & vbCrLf & " del problema inviando un ticket premendo il tasto ""Richiedi scheda"""
            li_elencoschede.ItemHeight = 44
            variabili.dt_elencoschede.Rows.Add(tblRow)
        Else
            li_elencoschede.ItemHeight = 23
        End If
        li_elencoschede.DataSource = variabili.dt_elencoschede
        li_elencoschede.ValueMember = "id"
        li_elencoschede.DisplayMember = "nome"
    End Sub
    ''' <summary>
    ''' Builds the system tree first, then the plant list; the header joins the six chosen names
    ''' with " / ".
    ''' </summary>
    Private Sub carica_pannello_ticket()
        datab_ticket_categoria()
        datab_ticket_impianto()
        lb_Seleziona_ticket.Text = variabili.nome_selezionaauto_marca & " / " & variabili.nome_selezionaauto_modello & " / " & variabili.nome_selezionaauto_motorizzazione & " / " & variabili.nome_selezionaauto_codicemotore & " / " & variabili.nome_Selezionaauto_sistema & " / " & variabili.nome_Selezionaauto_impianto
    End Sub


    Public Sub datab_ticket_impianto()
        Dim dt As DataTable
        ' Plants for the engine code and system chosen in the vehicle panel; checking a node in
        ' the tree replaces this source.
        dt = generale.get_impianto_codicemotoresistema(variabili.id_selezionaauto_codicemotore, variabili.id_Selezionaauto_sistema)
        dp_ticket_impianto.DataSource = dt
        dp_ticket_impianto.ValueMember = "id"
        dp_ticket_impianto.DisplayMember = "nome"
        Dim row As DataRow
    End Sub
    Public Sub datab_ticket_categoria()
        Dim dv As DataView
        ' The ticket keeps its own system and plant ids, seeded from the vehicle selection, so
        ' choices in the tree do not overwrite id_Selezionaauto_sistema or
        ' id_Selezionaauto_impianto.
        variabili.id_sistema_ticket = variabili.id_Selezionaauto_sistema
        variabili.id_impianto_ticket = variabili.id_Selezionaauto_impianto
        variabili.dt_ticket_sistema = generale.get_sistema

        dv = variabili.dt_ticket_sistema.DefaultView
        ' This view is shared with sub_cat_help, which changes its RowFilter for each level.
        variabili.dv_ticket_sistema_nodi = dv
        dv.Sort = " nome asc"
        dv.RowFilter = " padre=0"
        ' The root rows must be copied before the loop, because sub_cat_help rewrites the shared
        ' view's filter on every call.
        Dim dt As DataTable = dv.ToTable
        ' Layout is suspended while the tree is cleared and rebuilt node by node.
        Me.SuspendLayout()
        treeview_ticket_sistema.CheckBoxes = True
        treeview_ticket_sistema.Nodes.Clear()

        Dim childNode As TreeNode
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            ' The id becomes the node's Name (its key), which the AfterCheck handler reads back as
            ' id_categoria_ticket.
            childNode = treeview_ticket_sistema.Nodes.Add(dt.Rows(i)("id"), dt.Rows(i)("nome"))
            ' The whole subtree is built before the node is checked, so the AfterCheck handler can
            ' uncheck descendants that already exist.
            sub_cat_help(dt.Rows(i)("id"), childNode)
            If variabili.id_sistema_ticket = dt.Rows(i)("id") Then
                ' Setting Checked raises AfterCheck, which loads the plant list for this system
                ' and preselects id_impianto_ticket when that plant is in it.
                childNode.Checked = True
                HasCheckedChildNodes(childNode)
                childNode.Expand()
            End If
        Next

        dv.Dispose()
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Adds the children of id_padre under node, depth first, marking the ticket's system wherever
    ''' it sits in the tree. Each call filters the shared view on padre=id_padre and copies the rows
    ''' before recursing. For example, for children 12 and 14 of padre 5, the call for 12 resets the
    ''' filter to padre=12, yet the loop still reaches 14 from its own copy.
    ''' </summary>
    Public Function sub_cat_help(ByVal id_padre As String, ByRef node As TreeNode)
        Dim childNode As TreeNode
        Dim userMark As Boolean = False

        Dim dt As DataTable
        Dim dv As New DataView

        variabili.dv_ticket_sistema_nodi.RowFilter = " padre=" & id_padre
        variabili.dv_ticket_sistema_nodi.Sort = " nome asc"
        dt = variabili.dv_ticket_sistema_nodi.ToTable

        For Each dr As DataRow In dt.Rows
            childNode = node.Nodes.Add(dr("id"), dr("nome"))
            sub_cat_help(dr("id"), childNode)
            ' Checked after the child's own subtree exists, so a system found at any depth is
            ' checked and expanded.
            If variabili.id_sistema_ticket = dr("id") Then
                childNode.Checked = True
                childNode.Expand()
                HasCheckedChildNodes(childNode)
            End If
        Next
        dv.Dispose()
    End Function

    ''' <summary>
    ''' Cancels the tree event for a node with no checked descendant, so a leaf is always cancelled;
    ''' the node's own check mark is not considered.
    ''' </summary>
    Private Sub CheckForCheckedChildren(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs)
        If Not HasCheckedChildNodes(e.Node) Then


            e.Cancel = True

        End If
    End Sub

    ''' <summary>
    ''' Searches depth first and returns True at the first checked node at any depth below node; a
    ''' node with no children gives False.
    ''' </summary>
    Private Function HasCheckedChildNodes(ByVal node As TreeNode) As Boolean
        If node.Nodes.Count = 0 Then Return False
        Dim childNode As TreeNode

        For Each childNode In node.Nodes
            If childNode.Checked Then Return True
            If HasCheckedChildNodes(childNode) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Acts only when a node becomes checked; unchecking, including the unchecking done by the two
    ''' helpers, leaves the ticket category and the plant list unchanged.
    ''' </summary>
    Private Sub treeview_ticket_sistema_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeview_ticket_sistema.AfterCheck
        If e.Node.Checked = True Then

            ' Each unchecked ancestor or descendant raises AfterCheck again, but with Checked
            ' False, so the handler does nothing for it.
            DeselectParentNodes(e.Node.Parent)
            DeselectChildNodes(e.Node.Nodes)
            variabili.id_categoria_ticket = e.Node.Name
            variabili.nome_categoria_ticket = e.Node.Text
            Dim dt_impianto As DataTable
            ' Plants are looked up for the checked node's system, with "***Seleziona***" (id "0")
            ' placed on top.
            dt_impianto = generale.get_impianto_codicemotoresistema(variabili.id_selezionaauto_codicemotore, variabili.id_categoria_ticket)
            Dim row As DataRow
            row = dt_impianto.NewRow
            row("id") = "0"
            row("nome") = "***Seleziona***"
            dt_impianto.Rows.InsertAt(row, 0)
            dp_ticket_impianto.DisplayMember = "nome"
            dp_ticket_impianto.ValueMember = "id"
            dp_ticket_impianto.DataSource = dt_impianto
            ' The earlier plant is preselected only when it exists for the new system; otherwise
            ' the combo shows its first row.
            If variabili.id_impianto_ticket > 0 AndAlso dt_impianto.Select("id=" & variabili.id_impianto_ticket).Length > 0 Then
                ' As the table's Integer id: Mono's combo finds no value of another type.
                dp_ticket_impianto.SelectedValue = CInt(variabili.id_impianto_ticket)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Climbs from parent to the root, unchecking each checked ancestor.
    ''' </summary>
    Private Sub DeselectParentNodes(ByVal parent As TreeNode)
        While (Not (parent) Is Nothing)
            If (parent.Checked) = True Then
                parent.Checked = False
            End If
            parent = parent.Parent
        End While
    End Sub
    ''' <summary>
    ''' Unchecks every node in the collection and, recursively, every node beneath it.
    ''' </summary>
    Private Sub DeselectChildNodes(ByVal childNodes As TreeNodeCollection)
        For Each tn As TreeNode In childNodes
            If ((tn.Checked)) Then
                tn.Checked = False
            End If
            DeselectChildNodes(tn.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Shows the selected sheet in the embedded browser. The permission check passes 0 for fault
    ''' sheets and 1 for data bank sheets. If it is denied, the browser and the attachments button
    ''' are hidden. Otherwise a header table of the vehicle and sheet data is written, then the
    ''' service-specific body. After that the attachments button and link labels are set from
    ''' dt_allegati.
    ''' </summary>
    Private Sub carica_pannello_displayscheda()
        Dim ds_allegati As New DataSet
        WebBrowser1.DocumentText = ""
        Dim dt_galleria As New DataTable
        If generale.verificopermessoscheda(My.Settings.id_utente, If(variabili.tipo_servizio = generale.tipo_servizio.ANOMALIE, 0, 1), variabili.id_scheda) = False Then
            WebBrowser1.Visible = False
            bt_displayscheda_allegati.Visible = False
            Me.Show()
        Else
            WebBrowser1.Visible = True
            ' Loading about:blank gives a Document that the Write calls below can append HTML to.
            WebBrowser1.Navigate(New System.Uri("about:blank"))
            WebBrowser1.Document.Write("<table border=""2""  bodercolor=""black"" >")
            WebBrowser1.Document.Write("<tr>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write("<b>MARCA:</b>")
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write(variabili.nome_selezionaauto_marca.ToString.ToUpper)
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write("<b>MODELLO:</b>")
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write(variabili.nome_selezionaauto_modello.ToString.ToUpper)
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("</tr>")
            WebBrowser1.Document.Write("<tr>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write("<b>MOTORIZZAZIONE:</b>")
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write(variabili.nome_selezionaauto_motorizzazione.ToString.ToUpper)
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write("<b>COD.MOTORE:</b>")
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write(variabili.nome_selezionaauto_codicemotore.ToString.ToUpper)
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("</tr>")
            WebBrowser1.Document.Write("<tr>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write("<b>SCHEDA:</b>")
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write(variabili.nome_scheda.ToString.ToUpper)
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write("<b>ID SCHEDA:</b>")
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("<td>")
            WebBrowser1.Document.Write(variabili.id_scheda.ToString.ToUpper)
            WebBrowser1.Document.Write("</td>")
            WebBrowser1.Document.Write("</tr>")
            WebBrowser1.Document.Write("</table>")

            Select Case variabili.tipo_servizio
                Case generale.tipo_servizio.ANOMALIE
                    ' A sheet that is not found or not shown has no attachments, not the last one's.
                    variabili.dt_allegati = New DataTable
                    ds_allegati = generale.get_schedaanomalia(variabili.id_scheda)
                    If ds_allegati.Tables(0).Rows.Count > 0 Then
                        ' The body is shown when either active flag is True; otherwise the browser
                        ' is hidden.
                        If ds_allegati.Tables(0).Rows(0)("attivo") = True Or ds_allegati.Tables(0).Rows(0)("attivo_utenti") = True Then
                            WebBrowser1.Document.Write("<b>Descrizione problema</b></br><br>" & ds_allegati.Tables(0).Rows(0)("codice_errore").ToString & " " & ds_allegati.Tables(0).Rows(0)("descrizione_breve").ToString & "</br>" & ds_allegati.Tables(0).Rows(0)("descrizione").ToString & "</br><b> Soluzione</b></br></br>" & ds_allegati.Tables(0).Rows(0)("soluzione_testo").ToString)
                            variabili.dt_allegati = generale.get_allegati("ANOMALIE", variabili.id_scheda)
                        Else
                            WebBrowser1.Visible = False
                            Me.Show()
                        End If
                    End If
                Case generale.tipo_servizio.BANCADATI
                    ' Attachments and gallery rows are loaded before the active flags are checked,
                    ' so the attachments button follows dt_allegati even when the body is hidden.
                    ds_allegati = generale.get_schedabancadati(variabili.id_scheda)
                    variabili.dt_allegati = generale.get_allegati("BANCADATI", variabili.id_scheda)
                    dt_galleria = generale.get_galleria("BANCADATI", variabili.id_scheda)
                    If ds_allegati.Tables(0).Rows.Count > 0 Then
                        Label2.Text = ds_allegati.Tables(0).Rows(0)("descrizione_breve")
                        If ds_allegati.Tables(0).Rows(0)("attivo") = True Or ds_allegati.Tables(0).Rows(0)("attivo_utenti") = True Then
                            WebBrowser1.Document.Write(ds_allegati.Tables(0).Rows(0)("descrizione").ToString)
                            ' A DBNull gallery flag counts as False.
                            If (If(IsDBNull(ds_allegati.Tables(0).Rows(0)("galleria")), False, ds_allegati.Tables(0).Rows(0)("galleria"))) = True Then
                                If dt_galleria.Rows.Count > 0 Then
                                    For i As Integer = 0 To dt_galleria.Rows.Count - 1
                                        WebBrowser1.Document.Write("<br />")
                                        ' Each image URL is the fixed host, then the row's path
                                        ' with "~" removed, then "/" and the file name. For
                                        ' example, path "~/img/a" and file "b.jpg" give host +
                                        ' "/img/a/b.jpg".
                                        WebBrowser1.Document.Write("<img src=""http://www.workshop-data.example" & dt_galleria.Rows(i)("path").ToString.Replace("~", "") & "/" & dt_galleria.Rows(i)("nome_file") & """>")
                                    Next
                                End If

                            End If
                        Else
                            WebBrowser1.Visible = False
                            Me.Show()
                        End If

                    End If

            End Select
            WebBrowser1.Refresh()

            ' The button shows when dt_allegati has rows; for a fault sheet that is not found or
            ' not shown, the new empty table hides it.
            If variabili.dt_allegati.Rows.Count > 0 Then
                bt_displayscheda_allegati.Visible = True
            Else
                bt_displayscheda_allegati.Visible = False
            End If

            Dim link_allegato As New LinkLabel
            Dim myFont As New Font("Arial", "12")
            Dim startLocationX As Integer = 0
            ' Each label is as wide as its file name's measured text plus 10, and the next one
            ' starts 10 pixels after it. For example, names measuring 70 and 110 give widths 80
            ' and 120 at X 0 and 90, so a third would start at 220.
            For i As Integer = 0 To variabili.dt_allegati.Rows.Count - 1
                link_allegato = New LinkLabel
                link_allegato.Font = myFont
                link_allegato.Width = TextRenderer.MeasureText(variabili.dt_allegati.Rows(i)("file_nomefile").ToString, myFont).Width + 10
                link_allegato.Text = variabili.dt_allegati.Rows(i)("file_nomefile").ToString
                link_allegato.Location = New Point(startLocationX, link_allegato.Location.Y)
                startLocationX += link_allegato.Width + 10
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs for every category combo. It filters dt_Categoria on the chosen id as parent and stores
    ''' that id in current_id_categoria. It adds a child level when there are children and then
    ''' queries the sheet list again. For fault sheets, it also stores the choice as the system and
    ''' refreshes the plant combo.
    ''' </summary>
    Private Sub comboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        Dim c As ComboBox
        c = sender

        Dim dt As DataTable
        Dim dv As DataView

        ' The filter is cleared first, so the new padre filter is applied on its own to the shared
        ' view.
        variabili.dt_Categoria.DefaultView.RowFilter = Nothing
        variabili.dt_Categoria.DefaultView.RowFilter = " padre=" & c.SelectedValue
        dv = variabili.dt_Categoria.DefaultView
        dt = dv.ToTable
        variabili.current_id_categoria = c.SelectedValue

        ' A new level is added only when the selected category has children.
        If dt.Rows.Count > 0 Then

            Dim combo As New ComboBox

            ' The level number is read from the sender's name: "combobox_2" splits into "combobox"
            ' and "2".
            Dim sname As String() = c.Name.ToString.Split("_")
            _comboIndex = sname(1)
            ' Levels deeper than the sender are removed before the new one is added. For example,
            ' a choice in combobox_2 drops combobox_3 through combobox_10 and then adds a fresh
            ' combobox_3.
            pulisci_comboboxcategorie(_comboIndex, pn_paginaselezioneschede_sistema)
            _comboIndex += 1
            combo.DrawMode = Windows.Forms.DrawMode.Normal
            combo.Font = New System.Drawing.Font("Arial", 10)
            combo.Name = "combobox_" & _comboIndex
            combo.DataSource = dt
            combo.DisplayMember = "nome"
            combo.Width = generale.setWidth_comboBox(dt) + 10
            combo.DropDownStyle = ComboBoxStyle.DropDownList
            combo.ValueMember = "id"
            combo.Visible = True
            ' The new level goes 10 pixels to the right of the sender, on the same row at y 220.
            combo.Location = New Point(c.Location.X + c.Width + 10, 220)
            AddHandler combo.SelectionChangeCommitted, AddressOf comboBox_SelectionChangeCommitted
            pn_paginaselezioneschede_sistema.Controls.Add(combo)

        End If
        Select Case variabili.tipo_servizio
            Case generale.tipo_servizio.BANCADATI
                ' The selected category goes in the fifth argument.
                variabili.dt_elencoschede = generale.get_bancadati(variabili.id_selezionaauto_marca, variabili.id_selezionaauto_modello, variabili.id_selezionaauto_motorizzazione, variabili.id_selezionaauto_codicemotore, c.SelectedValue, variabili.id_Selezionaauto_sistema, variabili.id_Selezionaauto_impianto)
            Case generale.tipo_servizio.ANOMALIE
                ' Stores the selected system for later queries and for the plant lookup below; a
                ' new system starts again from all its plants.
                variabili.id_Selezionaauto_sistema = c.SelectedValue
                variabili.id_Selezionaauto_impianto = 0
                variabili.dt_elencoschede = generale.get_anomalie(variabili.id_selezionaauto_marca, variabili.id_selezionaauto_modello, variabili.id_selezionaauto_motorizzazione, variabili.id_selezionaauto_codicemotore, variabili.id_Selezionaauto_sistema, variabili.id_Selezionaauto_impianto)
        End Select
        ' The list is rebound without the placeholder row or item height set in
        ' datab_elenco_anomalie and datab_elenco_bancadati.
        li_elencoschede.DataSource = variabili.dt_elencoschede
        If variabili.tipo_servizio = generale.tipo_servizio.ANOMALIE Then
            Dim dt_impianto As DataTable
            ' Plants for the newly chosen system, with a "***Tutti***" row (id 0) on top that
            ' stands for all plants.
            dt_impianto = generale.get_impianto_codicemotoresistema(variabili.id_selezionaauto_codicemotore, variabili.id_Selezionaauto_sistema)
            Dim row As DataRow = dt_impianto.NewRow
            row("id") = 0
            row("nome") = "***Tutti***"
            dt_impianto.Rows.InsertAt(row, 0)
            ' Shown only when the system has plants besides the "***Tutti***" row.
            If dt_impianto.Rows.Count > 1 Then
                dp_selezionascheda_impianto.Visible = True
                dp_selezionascheda_impianto.DisplayMember = "nome"
                dp_selezionascheda_impianto.ValueMember = "id"
                dp_selezionascheda_impianto.DataSource = dt_impianto
            Else
                dp_selezionascheda_impianto.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Removes combobox_(indice+1) through combobox_10 from c. For example, indice "2" removes
    ''' levels 3 to 10. No level above 10 is removed.
    ''' </summary>
    Private Sub pulisci_comboboxcategorie(ByVal indice As String, ByRef c As Control)
        Dim combo As New ComboBox
        Dim start_id As Integer = CDbl(indice) + 1
        For i As Integer = start_id To 10
            combo = c.Controls("combobox_" & i)
            c.Controls.Remove(combo)
        Next
    End Sub
    
    ''' <summary>
    ''' Prepares the instrument home page. It clears the stored instrument setup, the power flag,
    ''' the command set and the answer and result tables. Then it loads the configuration for the
    ''' instrument, the plant and the four vehicle ids. Only after that does it set up the
    ''' background function and serial port, build the pages and stop the background timer.
    ''' </summary>
    Private Sub carica_pannello_homestrumento()
        generale.cancella_configurazionestrumento()
        variabili.poweron = False
        lb_identificazione_impianto.Visible = False
        variabili.ds_comandi.Tables.Clear()
        variabili.dt_rispostaform.Clear()
        variabili.dt_risultati.Clear()
        variabili.ds_configurazione = generale.get_configurazionestrumento(variabili.id_strumento, variabili.id_Selezionaauto_impianto, variabili.id_selezionaauto_marca, variabili.id_selezionaauto_modello, variabili.id_selezionaauto_motorizzazione, variabili.id_selezionaauto_codicemotore)
        generale.genera_funzione_background()
        generale.SET_seriale(SerialPort1)
        costruisci_schermata_pagine()
        generale.disattiva_background(timer_background)
        lb_titolo_selezione.Text = variabili.nome_selezionaauto_marca & " / " & variabili.nome_selezionaauto_modello & " / " & variabili.nome_selezionaauto_motorizzazione & " / " & variabili.nome_selezionaauto_codicemotore & " / " & variabili.nome_Selezionaauto_sistema & " / " & variabili.nome_Selezionaauto_impianto
        ' The diagnosis log starts here, with the connector chosen in dp_connettori; the pages
        ' append to it through Scrivi_log.
        Dim nome_strumento As String = ""
        For Each row As DataRow In dt_strumenti.Rows
            ' The instrument name is found by comparing ids as strings; it stays empty if none
            ' matches, and the last match wins.
            If row("id_strumento").ToString = variabili.id_strumento Then nome_strumento = row("nome").ToString
        Next
        generale.crea_log(nome_strumento, variabili.nome_selezionaauto_marca, variabili.nome_selezionaauto_modello, variabili.nome_selezionaauto_motorizzazione, variabili.nome_selezionaauto_codicemotore, variabili.nome_Selezionaauto_impianto, dp_connettori.Text)
    End Sub
End Class
