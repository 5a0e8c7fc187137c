Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()


        DataGridViewTextBoxColumn13.HeaderText = "Unità"
        DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        DataGridViewTextBoxColumn13.ReadOnly = True
        DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.pn_pagine_parametri.Controls.Add(Me.gv_listaparametri)
        Me.pn_pagine_parametri.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagine_parametri.Name = "pn_pagine_parametri"
        Me.pn_pagine_parametri.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagine_parametri.TabIndex = 5
        '
        'gv_listaparametri
        '
        Me.gv_listaparametri.AllowUserToAddRows = False
        Me.gv_listaparametri.AllowUserToDeleteRows = False
        Me.gv_listaparametri.AllowUserToOrderColumns = True
        Me.gv_listaparametri.AllowUserToResizeColumns = False
        Me.gv_listaparametri.AllowUserToResizeRows = False
        Me.gv_listaparametri.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_listaparametri.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.gv_listaparametri.BackgroundColor = System.Drawing.Color.White
        Me.gv_listaparametri.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_listaparametri.ColumnHeadersVisible = False
        Me.gv_listaparametri.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Attivo, Me.DataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn2})
        Me.gv_listaparametri.Location = New System.Drawing.Point(15, 5)
        Me.gv_listaparametri.MultiSelect = False
        Me.gv_listaparametri.Name = "gv_listaparametri"
        Me.gv_listaparametri.ReadOnly = True
        Me.gv_listaparametri.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_listaparametri.RowHeadersVisible = False
        Me.gv_listaparametri.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_listaparametri.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gv_listaparametri.ShowCellErrors = False
        Me.gv_listaparametri.ShowCellToolTips = False
        Me.gv_listaparametri.ShowEditingIcon = False
        Me.gv_listaparametri.ShowRowErrors = False
        Me.gv_listaparametri.Size = New System.Drawing.Size(867, 368)
        Me.gv_listaparametri.TabIndex = 3
        '
        'Attivo
        '
        Me.Attivo.DataPropertyName = "attiva_tds"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle1.NullValue = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Attivo.DefaultCellStyle = DataGridViewCellStyle1
        Me.Attivo.FillWeight = 93.15224!
        Me.Attivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Attivo.HeaderText = "Attivo"
        Me.Attivo.Name = "Attivo"
        Me.Attivo.ReadOnly = True
        '
        'DataGridViewTextBoxColumn
        '
        Me.DataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn.DataPropertyName = "Nome"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn.FillWeight = 187.8612!
        Me.DataGridViewTextBoxColumn.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn.Name = "DataGridViewTextBoxColumn"
        Me.DataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Valore"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.FillWeight = 86.00638!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Valore"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'pn_titolo_selezione
        '
        Me.pn_titolo_selezione.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.pn_titolo_selezione.Controls.Add(Me.lb_titolo_selezione)
        Me.pn_titolo_selezione.Location = New System.Drawing.Point(3, 449)
        Me.pn_titolo_selezione.Name = "pn_titolo_selezione"
        Me.pn_titolo_selezione.Size = New System.Drawing.Size(894, 25)
        Me.pn_titolo_selezione.TabIndex = 16
        '
        'lb_titolo_selezione
        '
        Me.lb_titolo_selezione.AutoSize = True
        Me.lb_titolo_selezione.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titolo_selezione.Location = New System.Drawing.Point(5, 5)
        Me.lb_titolo_selezione.MaximumSize = New System.Drawing.Size(880, 0)
        Me.lb_titolo_selezione.Name = "lb_titolo_selezione"
        Me.lb_titolo_selezione.Size = New System.Drawing.Size(49, 14)
        Me.lb_titolo_selezione.TabIndex = 0
        Me.lb_titolo_selezione.Text = "Label23"
        '
        'pn_boxidentificativi
        '
        Me.pn_boxidentificativi.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pn_boxidentificativi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_boxidentificativi.Controls.Add(Me.Label22)
        Me.pn_boxidentificativi.Controls.Add(Me.bt_close_identificativi)
        Me.pn_boxidentificativi.Controls.Add(Me.WebBrowser_descrizioneidentificativo)
        Me.pn_boxidentificativi.ForeColor = System.Drawing.Color.Black
        Me.pn_boxidentificativi.Location = New System.Drawing.Point(5, 64)
        Me.pn_boxidentificativi.Name = "pn_boxidentificativi"
        Me.pn_boxidentificativi.Size = New System.Drawing.Size(874, 375)
        Me.pn_boxidentificativi.TabIndex = 13
        Me.pn_boxidentificativi.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(15, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(205, 22)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "Descrizione impianto"
        '
        'bt_close_identificativi
        '
        Me.bt_close_identificativi.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_close_identificativi.FlatAppearance.BorderSize = 0
        Me.bt_close_identificativi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_close_identificativi.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close_identificativi.ForeColor = System.Drawing.Color.Red
        Me.bt_close_identificativi.Location = New System.Drawing.Point(835, 6)
        Me.bt_close_identificativi.Name = "bt_close_identificativi"
        Me.bt_close_identificativi.Size = New System.Drawing.Size(30, 25)
        Me.bt_close_identificativi.TabIndex = 11
        Me.bt_close_identificativi.Text = "X"
        Me.bt_close_identificativi.UseVisualStyleBackColor = False
        '
        'WebBrowser_descrizioneidentificativo
        '
        Me.WebBrowser_descrizioneidentificativo.Location = New System.Drawing.Point(20, 51)
        Me.WebBrowser_descrizioneidentificativo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_descrizioneidentificativo.Name = "WebBrowser_descrizioneidentificativo"
        Me.WebBrowser_descrizioneidentificativo.Size = New System.Drawing.Size(851, 321)
        Me.WebBrowser_descrizioneidentificativo.TabIndex = 15
        '
        'pn_pagine_pulsanti
        '
        Me.pn_pagine_pulsanti.Location = New System.Drawing.Point(12, 5)
        Me.pn_pagine_pulsanti.Name = "pn_pagine_pulsanti"
        Me.pn_pagine_pulsanti.Size = New System.Drawing.Size(878, 62)
        Me.pn_pagine_pulsanti.TabIndex = 10
        '
        'pn_seleziona_scheda
        '
        Me.pn_seleziona_scheda.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_seleziona_scheda.BackColor = System.Drawing.Color.White
        Me.pn_seleziona_scheda.Controls.Add(Me.pn_paginaselezioneschede_impianto)
        Me.pn_seleziona_scheda.Controls.Add(Me.li_elencoschede)
        Me.pn_seleziona_scheda.Controls.Add(Me.pn_paginaselezioneschede_sistema)
        Me.pn_seleziona_scheda.Controls.Add(Me.bt_richiediscehda)
        Me.pn_seleziona_scheda.Location = New System.Drawing.Point(0, 0)
        Me.pn_seleziona_scheda.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_seleziona_scheda.Name = "pn_seleziona_scheda"
        Me.pn_seleziona_scheda.Size = New System.Drawing.Size(900, 479)
        Me.pn_seleziona_scheda.TabIndex = 12
        Me.pn_seleziona_scheda.Visible = False
        '
        'pn_paginaselezioneschede_impianto
        '
        Me.pn_paginaselezioneschede_impianto.Controls.Add(Me.dp_selezionascheda_impianto)
        Me.pn_paginaselezioneschede_impianto.Location = New System.Drawing.Point(15, 79)
        Me.pn_paginaselezioneschede_impianto.Name = "pn_paginaselezioneschede_impianto"
        Me.pn_paginaselezioneschede_impianto.Size = New System.Drawing.Size(713, 71)
        Me.pn_paginaselezioneschede_impianto.TabIndex = 13
        '
        'dp_selezionascheda_impianto
        '
        Me.dp_selezionascheda_impianto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp_selezionascheda_impianto.FormattingEnabled = True
        Me.dp_selezionascheda_impianto.Location = New System.Drawing.Point(3, 3)
        Me.dp_selezionascheda_impianto.Name = "dp_selezionascheda_impianto"
        Me.dp_selezionascheda_impianto.Size = New System.Drawing.Size(245, 26)
        Me.dp_selezionascheda_impianto.TabIndex = 0
        Me.dp_selezionascheda_impianto.Visible = False
        '
        'li_elencoschede
        '
        Me.li_elencoschede.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.li_elencoschede.DisplayMember = "nome"
        Me.li_elencoschede.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.li_elencoschede.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.li_elencoschede.ForeColor = System.Drawing.Color.Black
        Me.li_elencoschede.FormattingEnabled = True
        Me.li_elencoschede.ItemHeight = 23
        Me.li_elencoschede.Location = New System.Drawing.Point(19, 155)
        Me.li_elencoschede.Margin = New System.Windows.Forms.Padding(4)
        Me.li_elencoschede.Name = "li_elencoschede"
        Me.li_elencoschede.Size = New System.Drawing.Size(868, 301)
        Me.li_elencoschede.TabIndex = 13
        Me.li_elencoschede.ValueMember = "id"
        '
        'pn_paginaselezioneschede_sistema
        '
        Me.pn_paginaselezioneschede_sistema.Location = New System.Drawing.Point(15, 5)
        Me.pn_paginaselezioneschede_sistema.Name = "pn_paginaselezioneschede_sistema"
        Me.pn_paginaselezioneschede_sistema.Size = New System.Drawing.Size(713, 70)
        Me.pn_paginaselezioneschede_sistema.TabIndex = 12
        '
        'bt_richiediscehda
        '
        Me.bt_richiediscehda.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_richiediscehda.FlatAppearance.BorderSize = 0
        Me.bt_richiediscehda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_richiediscehda.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_richiediscehda.ForeColor = System.Drawing.Color.White
        Me.bt_richiediscehda.Location = New System.Drawing.Point(734, 18)
        Me.bt_richiediscehda.Name = "bt_richiediscehda"
        Me.bt_richiediscehda.Size = New System.Drawing.Size(154, 35)
        Me.bt_richiediscehda.TabIndex = 11
        Me.bt_richiediscehda.Text = "RICHIEDI SCHEDA"
        Me.bt_richiediscehda.UseVisualStyleBackColor = False
        '
        'pn_seleziona_auto
        '
        Me.pn_seleziona_auto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_seleziona_auto.BackColor = System.Drawing.Color.White
        Me.pn_seleziona_auto.Controls.Add(Me.Panel5)
        Me.pn_seleziona_auto.Controls.Add(Me.pn_connessioni_strumento)
        Me.pn_seleziona_auto.Location = New System.Drawing.Point(0, 0)
        Me.pn_seleziona_auto.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_seleziona_auto.Name = "pn_seleziona_auto"
        Me.pn_seleziona_auto.Size = New System.Drawing.Size(900, 479)
        Me.pn_seleziona_auto.TabIndex = 4
        Me.pn_seleziona_auto.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.bt_selezionaauto_poweronoff)
        Me.Panel5.Controls.Add(Me.bt_selezionaauto_avvia)
        Me.Panel5.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.listview_elencoauto)
        Me.Panel5.Controls.Add(Me.bt_selezionaauto_connessioni)
        Me.Panel5.Location = New System.Drawing.Point(17, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(871, 444)
        Me.Panel5.TabIndex = 1
        '
        'bt_selezionaauto_poweronoff
        '
        Me.bt_selezionaauto_poweronoff.BackColor = System.Drawing.Color.Red
        Me.bt_selezionaauto_poweronoff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_poweronoff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_poweronoff.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_poweronoff.Location = New System.Drawing.Point(598, 104)
        Me.bt_selezionaauto_poweronoff.Name = "bt_selezionaauto_poweronoff"
        Me.bt_selezionaauto_poweronoff.Size = New System.Drawing.Size(115, 35)
        Me.bt_selezionaauto_poweronoff.TabIndex = 15
        Me.bt_selezionaauto_poweronoff.Text = "POWER ON/OFF"
        Me.bt_selezionaauto_poweronoff.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_poweronoff.Visible = False
        '
        'bt_selezionaauto_avvia
        '
        Me.bt_selezionaauto_avvia.BackColor = System.Drawing.Color.Red
        Me.bt_selezionaauto_avvia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_avvia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_avvia.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_avvia.Location = New System.Drawing.Point(716, 104)
        Me.bt_selezionaauto_avvia.Name = "bt_selezionaauto_avvia"
        Me.bt_selezionaauto_avvia.Size = New System.Drawing.Size(154, 35)
        Me.bt_selezionaauto_avvia.TabIndex = 14
        Me.bt_selezionaauto_avvia.Text = "AVVIA STRUMENTO"
        Me.bt_selezionaauto_avvia.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_avvia.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.bt_selezionaauto_marca)
        Me.FlowLayoutPanel1.Controls.Add(Me.bt_selezionaauto_modello)
        Me.FlowLayoutPanel1.Controls.Add(Me.bt_selezionaauto_motorizzazione)
        Me.FlowLayoutPanel1.Controls.Add(Me.bt_selezionaauto_codicemotore)
        Me.FlowLayoutPanel1.Controls.Add(Me.bt_Selezionauato_sistema)
        Me.FlowLayoutPanel1.Controls.Add(Me.bt_selezionaauto_impianto)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(12, 21)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(853, 76)
        Me.FlowLayoutPanel1.TabIndex = 13
        '
        'bt_selezionaauto_marca
        '
        Me.bt_selezionaauto_marca.AutoSize = True
        Me.bt_selezionaauto_marca.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_selezionaauto_marca.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_marca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_marca.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_marca.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_marca.Location = New System.Drawing.Point(3, 3)
        Me.bt_selezionaauto_marca.Name = "bt_selezionaauto_marca"
        Me.bt_selezionaauto_marca.Size = New System.Drawing.Size(92, 35)
        Me.bt_selezionaauto_marca.TabIndex = 12
        Me.bt_selezionaauto_marca.Text = "MARCA"
        Me.bt_selezionaauto_marca.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_marca.Visible = False
        '
        'bt_selezionaauto_modello
        '
        Me.bt_selezionaauto_modello.AutoSize = True
        Me.bt_selezionaauto_modello.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_selezionaauto_modello.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_modello.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_modello.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_modello.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_modello.Location = New System.Drawing.Point(101, 3)
        Me.bt_selezionaauto_modello.Name = "bt_selezionaauto_modello"
        Me.bt_selezionaauto_modello.Size = New System.Drawing.Size(92, 35)
        Me.bt_selezionaauto_modello.TabIndex = 13
        Me.bt_selezionaauto_modello.Text = "MODELLO"
        Me.bt_selezionaauto_modello.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_modello.Visible = False
        '
        'bt_selezionaauto_motorizzazione
        '
        Me.bt_selezionaauto_motorizzazione.AutoSize = True
        Me.bt_selezionaauto_motorizzazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_selezionaauto_motorizzazione.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_motorizzazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_motorizzazione.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_motorizzazione.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_motorizzazione.Location = New System.Drawing.Point(199, 3)
        Me.bt_selezionaauto_motorizzazione.Name = "bt_selezionaauto_motorizzazione"
        Me.bt_selezionaauto_motorizzazione.Size = New System.Drawing.Size(108, 35)
        Me.bt_selezionaauto_motorizzazione.TabIndex = 14
        Me.bt_selezionaauto_motorizzazione.Text = "MOTORIZZAZIONE"
        Me.bt_selezionaauto_motorizzazione.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_motorizzazione.Visible = False
        '
        'bt_selezionaauto_codicemotore
        '
        Me.bt_selezionaauto_codicemotore.AutoSize = True
        Me.bt_selezionaauto_codicemotore.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_selezionaauto_codicemotore.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_codicemotore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_codicemotore.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_codicemotore.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_codicemotore.Location = New System.Drawing.Point(313, 3)
        Me.bt_selezionaauto_codicemotore.Name = "bt_selezionaauto_codicemotore"
        Me.bt_selezionaauto_codicemotore.Size = New System.Drawing.Size(108, 35)
        Me.bt_selezionaauto_codicemotore.TabIndex = 15
        Me.bt_selezionaauto_codicemotore.Text = "CODICE MOTORE"
        Me.bt_selezionaauto_codicemotore.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_codicemotore.Visible = False
        '
        'bt_Selezionauato_sistema
        '
        Me.bt_Selezionauato_sistema.AutoSize = True
        Me.bt_Selezionauato_sistema.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_Selezionauato_sistema.FlatAppearance.BorderSize = 0
        Me.bt_Selezionauato_sistema.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Selezionauato_sistema.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_Selezionauato_sistema.ForeColor = System.Drawing.Color.White
        Me.bt_Selezionauato_sistema.Location = New System.Drawing.Point(427, 3)
        Me.bt_Selezionauato_sistema.Name = "bt_Selezionauato_sistema"
        Me.bt_Selezionauato_sistema.Size = New System.Drawing.Size(108, 35)
        Me.bt_Selezionauato_sistema.TabIndex = 16
        Me.bt_Selezionauato_sistema.Text = "SISTEMA"
        Me.bt_Selezionauato_sistema.UseVisualStyleBackColor = False
        Me.bt_Selezionauato_sistema.Visible = False
        '
        'bt_selezionaauto_impianto
        '
        Me.bt_selezionaauto_impianto.AutoSize = True
        Me.bt_selezionaauto_impianto.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_selezionaauto_impianto.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_impianto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_impianto.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_impianto.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_impianto.Location = New System.Drawing.Point(541, 3)
        Me.bt_selezionaauto_impianto.Name = "bt_selezionaauto_impianto"
        Me.bt_selezionaauto_impianto.Size = New System.Drawing.Size(108, 35)
        Me.bt_selezionaauto_impianto.TabIndex = 17
        Me.bt_selezionaauto_impianto.Text = "IMPIANTO"
        Me.bt_selezionaauto_impianto.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_impianto.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(-1, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(2)
        Me.Label2.Size = New System.Drawing.Size(300, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Lista selezione"
        '
        'listview_elencoauto
        '
        Me.listview_elencoauto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.listview_elencoauto.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.listview_elencoauto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listview_elencoauto.ForeColor = System.Drawing.Color.Black
        Me.listview_elencoauto.FormattingEnabled = True
        Me.listview_elencoauto.ItemHeight = 17
        Me.listview_elencoauto.Location = New System.Drawing.Point(0, 170)
        Me.listview_elencoauto.Margin = New System.Windows.Forms.Padding(4)
        Me.listview_elencoauto.Name = "listview_elencoauto"
        Me.listview_elencoauto.Size = New System.Drawing.Size(871, 274)
        Me.listview_elencoauto.TabIndex = 4
        '
        'bt_selezionaauto_connessioni
        '
        Me.bt_selezionaauto_connessioni.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bt_selezionaauto_connessioni.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_selezionaauto_connessioni.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_connessioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_connessioni.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_connessioni.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_connessioni.Location = New System.Drawing.Point(443, 104)
        Me.bt_selezionaauto_connessioni.Name = "bt_selezionaauto_connessioni"
        Me.bt_selezionaauto_connessioni.Size = New System.Drawing.Size(154, 35)
        Me.bt_selezionaauto_connessioni.TabIndex = 11
        Me.bt_selezionaauto_connessioni.Text = "CONNESSIONI"
        Me.bt_selezionaauto_connessioni.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_connessioni.Visible = False
        '
        'pn_connessioni_strumento
        '
        Me.pn_connessioni_strumento.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pn_connessioni_strumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_connessioni_strumento.Controls.Add(Me.bt_close_panel_connettori)
        Me.pn_connessioni_strumento.Controls.Add(Me.web_browser_connettore)
        Me.pn_connessioni_strumento.Controls.Add(Me.lb_titolo_connettore)
        Me.pn_connessioni_strumento.Controls.Add(Me.dp_connettori)
        Me.pn_connessioni_strumento.ForeColor = System.Drawing.Color.Black
        Me.pn_connessioni_strumento.Location = New System.Drawing.Point(16, 18)
        Me.pn_connessioni_strumento.Name = "pn_connessioni_strumento"
        Me.pn_connessioni_strumento.Size = New System.Drawing.Size(877, 450)
        Me.pn_connessioni_strumento.TabIndex = 12
        Me.pn_connessioni_strumento.Visible = False
        '
        'bt_close_panel_connettori
        '
        Me.bt_close_panel_connettori.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_close_panel_connettori.FlatAppearance.BorderSize = 0
        Me.bt_close_panel_connettori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_close_panel_connettori.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close_panel_connettori.ForeColor = System.Drawing.Color.Red
        Me.bt_close_panel_connettori.Location = New System.Drawing.Point(835, 6)
        Me.bt_close_panel_connettori.Name = "bt_close_panel_connettori"
        Me.bt_close_panel_connettori.Size = New System.Drawing.Size(30, 25)
        Me.bt_close_panel_connettori.TabIndex = 11
        Me.bt_close_panel_connettori.Text = "X"
        Me.bt_close_panel_connettori.UseVisualStyleBackColor = False
        '
        'web_browser_connettore
        '
        Me.web_browser_connettore.Location = New System.Drawing.Point(20, 51)
        Me.web_browser_connettore.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web_browser_connettore.Name = "web_browser_connettore"
        Me.web_browser_connettore.Size = New System.Drawing.Size(851, 385)
        Me.web_browser_connettore.TabIndex = 15
        '
        'lb_titolo_connettore
        '
        Me.lb_titolo_connettore.AutoSize = True
        Me.lb_titolo_connettore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb_titolo_connettore.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titolo_connettore.Location = New System.Drawing.Point(16, 13)
        Me.lb_titolo_connettore.Name = "lb_titolo_connettore"
        Me.lb_titolo_connettore.Size = New System.Drawing.Size(212, 21)
        Me.lb_titolo_connettore.TabIndex = 14
        Me.lb_titolo_connettore.Text = "Seleziona tipo connettore"
        '
        'dp_connettori
        '
        Me.dp_connettori.BackColor = System.Drawing.Color.LightGray
        Me.dp_connettori.DisplayMember = "nome"
        Me.dp_connettori.DropDownHeight = 140
        Me.dp_connettori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dp_connettori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dp_connettori.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.dp_connettori.FormattingEnabled = True
        Me.dp_connettori.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.dp_connettori.IntegralHeight = False
        Me.dp_connettori.ItemHeight = 22
        Me.dp_connettori.Location = New System.Drawing.Point(237, 8)
        Me.dp_connettori.Margin = New System.Windows.Forms.Padding(6)
        Me.dp_connettori.Name = "dp_connettori"
        Me.dp_connettori.Size = New System.Drawing.Size(521, 30)
        Me.dp_connettori.TabIndex = 13
        Me.dp_connettori.ValueMember = "id"
        '
        'pn_displayscheda
        '
        Me.pn_displayscheda.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_displayscheda.BackColor = System.Drawing.Color.White
        Me.pn_displayscheda.Controls.Add(Me.bt_displayscheda_allegati)
        Me.pn_displayscheda.Controls.Add(Me.WebBrowser1)
        Me.pn_displayscheda.Location = New System.Drawing.Point(0, 0)
        Me.pn_displayscheda.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_displayscheda.Name = "pn_displayscheda"
        Me.pn_displayscheda.Size = New System.Drawing.Size(900, 479)
        Me.pn_displayscheda.TabIndex = 13
        Me.pn_displayscheda.Visible = False
        '
        'bt_displayscheda_allegati
        '
        Me.bt_displayscheda_allegati.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_displayscheda_allegati.FlatAppearance.BorderSize = 0
        Me.bt_displayscheda_allegati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_displayscheda_allegati.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_displayscheda_allegati.ForeColor = System.Drawing.Color.White
        Me.bt_displayscheda_allegati.Location = New System.Drawing.Point(17, 10)
        Me.bt_displayscheda_allegati.Name = "bt_displayscheda_allegati"
        Me.bt_displayscheda_allegati.Size = New System.Drawing.Size(65, 35)
        Me.bt_displayscheda_allegati.TabIndex = 11
        Me.bt_displayscheda_allegati.Text = "Allegati"
        Me.bt_displayscheda_allegati.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(17, 54)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(873, 398)
        Me.WebBrowser1.TabIndex = 0
        '
        'pn_main
        '
        Me.pn_main.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_main.Controls.Add(Me.lb_titolo_main)
        Me.pn_main.Controls.Add(Me.Panel10)
        Me.pn_main.Location = New System.Drawing.Point(0, 0)
        Me.pn_main.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_main.Name = "pn_main"
        Me.pn_main.Size = New System.Drawing.Size(900, 479)
        Me.pn_main.TabIndex = 8
        '
        'lb_titolo_main
        '
        Me.lb_titolo_main.AutoSize = True
        Me.lb_titolo_main.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titolo_main.Location = New System.Drawing.Point(11, 35)
        Me.lb_titolo_main.Name = "lb_titolo_main"
        Me.lb_titolo_main.Size = New System.Drawing.Size(207, 32)
        Me.lb_titolo_main.TabIndex = 0
        Me.lb_titolo_main.Text = "Menù principale"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel10.Controls.Add(Me.bt_main_prodotti)
        Me.Panel10.Controls.Add(Me.bt_main_utility)
        Me.Panel10.Controls.Add(Me.bt_main_assistenza)
        Me.Panel10.Controls.Add(Me.bt_manin_strumenti)
        Me.Panel10.Location = New System.Drawing.Point(17, 82)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(871, 379)
        Me.Panel10.TabIndex = 1
        '
        'bt_main_prodotti
        '
        Me.bt_main_prodotti.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_main_prodotti.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_main_prodotti.ForeColor = System.Drawing.Color.White
        Me.bt_main_prodotti.Location = New System.Drawing.Point(21, 302)
        Me.bt_main_prodotti.Name = "bt_main_prodotti"
        Me.bt_main_prodotti.Size = New System.Drawing.Size(141, 38)
        Me.bt_main_prodotti.TabIndex = 3
        Me.bt_main_prodotti.Text = "PRODOTTI"
        Me.bt_main_prodotti.UseVisualStyleBackColor = False
        '
        'bt_main_utility
        '
        Me.bt_main_utility.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_main_utility.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_main_utility.ForeColor = System.Drawing.Color.White
        Me.bt_main_utility.Location = New System.Drawing.Point(21, 214)
        Me.bt_main_utility.Name = "bt_main_utility"
        Me.bt_main_utility.Size = New System.Drawing.Size(141, 38)
        Me.bt_main_utility.TabIndex = 2
        Me.bt_main_utility.Text = "UTILITY"
        Me.bt_main_utility.UseVisualStyleBackColor = False
        '
        'bt_main_assistenza
        '
        Me.bt_main_assistenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_main_assistenza.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_main_assistenza.ForeColor = System.Drawing.Color.White
        Me.bt_main_assistenza.Location = New System.Drawing.Point(21, 119)
        Me.bt_main_assistenza.Name = "bt_main_assistenza"
        Me.bt_main_assistenza.Size = New System.Drawing.Size(141, 38)
        Me.bt_main_assistenza.TabIndex = 1
        Me.bt_main_assistenza.Text = "ASSISTENZA"
        Me.bt_main_assistenza.UseVisualStyleBackColor = False
        '
        'bt_manin_strumenti
        '
        Me.bt_manin_strumenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_manin_strumenti.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_manin_strumenti.FlatAppearance.BorderSize = 0
        Me.bt_manin_strumenti.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.bt_manin_strumenti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.bt_manin_strumenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_manin_strumenti.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_manin_strumenti.ForeColor = System.Drawing.Color.White
        Me.bt_manin_strumenti.Location = New System.Drawing.Point(21, 35)
        Me.bt_manin_strumenti.Name = "bt_manin_strumenti"
        Me.bt_manin_strumenti.Size = New System.Drawing.Size(141, 38)
        Me.bt_manin_strumenti.TabIndex = 0
        Me.bt_manin_strumenti.Text = "STRUMENTI"
        Me.bt_manin_strumenti.UseVisualStyleBackColor = False
        '
        'pn_assistenza
        '
        Me.pn_assistenza.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_assistenza.BackColor = System.Drawing.Color.White
        Me.pn_assistenza.Controls.Add(Me.Panel7)
        Me.pn_assistenza.Controls.Add(Me.lb_titolo_assistenza)
        Me.pn_assistenza.Location = New System.Drawing.Point(0, 0)
        Me.pn_assistenza.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_assistenza.Name = "pn_assistenza"
        Me.pn_assistenza.Size = New System.Drawing.Size(900, 479)
        Me.pn_assistenza.TabIndex = 6
        Me.pn_assistenza.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel7.Controls.Add(Me.lb_pannelloassistenza_descrizione_privifen)
        Me.Panel7.Controls.Add(Me.lb_pannelloassistenza_descrizione_anoamlie)
        Me.Panel7.Controls.Add(Me.lb_pannelloassistenza_descrizione_assistenza)
        Me.Panel7.Controls.Add(Me.bt_assistenza_privifen)
        Me.Panel7.Controls.Add(Me.bt_assistenza_anomalie)
        Me.Panel7.Controls.Add(Me.bt_assistenza_ticket)
        Me.Panel7.Location = New System.Drawing.Point(17, 82)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(871, 379)
        Me.Panel7.TabIndex = 1
        '
        'lb_pannelloassistenza_descrizione_privifen
        '
        Me.lb_pannelloassistenza_descrizione_privifen.AutoSize = True
        Me.lb_pannelloassistenza_descrizione_privifen.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lb_pannelloassistenza_descrizione_privifen.Location = New System.Drawing.Point(195, 226)
        Me.lb_pannelloassistenza_descrizione_privifen.Name = "lb_pannelloassistenza_descrizione_privifen"
        Me.lb_pannelloassistenza_descrizione_privifen.Size = New System.Drawing.Size(226, 14)
        Me.lb_pannelloassistenza_descrizione_privifen.TabIndex = 5
        Me.lb_pannelloassistenza_descrizione_privifen.Text = "Anomalie già risolte, in base al problema e dtc"
        '
        'lb_pannelloassistenza_descrizione_anoamlie
        '
        Me.lb_pannelloassistenza_descrizione_anoamlie.AutoSize = True
        Me.lb_pannelloassistenza_descrizione_anoamlie.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lb_pannelloassistenza_descrizione_anoamlie.Location = New System.Drawing.Point(195, 134)
        Me.lb_pannelloassistenza_descrizione_anoamlie.Name = "lb_pannelloassistenza_descrizione_anoamlie"
        Me.lb_pannelloassistenza_descrizione_anoamlie.Size = New System.Drawing.Size(226, 14)
        Me.lb_pannelloassistenza_descrizione_anoamlie.TabIndex = 4
        Me.lb_pannelloassistenza_descrizione_anoamlie.Text = "Anomalie già risolte, in base al problema e dtc"
        '
        'lb_pannelloassistenza_descrizione_assistenza
        '
        Me.lb_pannelloassistenza_descrizione_assistenza.AutoSize = True
        Me.lb_pannelloassistenza_descrizione_assistenza.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lb_pannelloassistenza_descrizione_assistenza.Location = New System.Drawing.Point(195, 52)
        Me.lb_pannelloassistenza_descrizione_assistenza.Name = "lb_pannelloassistenza_descrizione_assistenza"
        Me.lb_pannelloassistenza_descrizione_assistenza.Size = New System.Drawing.Size(385, 14)
        Me.lb_pannelloassistenza_descrizione_assistenza.TabIndex = 3
        Me.lb_pannelloassistenza_descrizione_assistenza.Text = "Richiedi assistenza per un problematica,allega un fiel (foto , repotor,info ecu..." &
    ")"
        '
        'bt_assistenza_privifen
        '
        Me.bt_assistenza_privifen.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_assistenza_privifen.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_assistenza_privifen.ForeColor = System.Drawing.Color.White
        Me.bt_assistenza_privifen.Location = New System.Drawing.Point(21, 214)
        Me.bt_assistenza_privifen.Name = "bt_assistenza_privifen"
        Me.bt_assistenza_privifen.Size = New System.Drawing.Size(141, 38)
        Me.bt_assistenza_privifen.TabIndex = 2
        Me.bt_assistenza_privifen.Text = "PRIVIFEN"
        Me.bt_assistenza_privifen.UseVisualStyleBackColor = False
        '
        'bt_assistenza_anomalie
        '
        Me.bt_assistenza_anomalie.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_assistenza_anomalie.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_assistenza_anomalie.ForeColor = System.Drawing.Color.White
        Me.bt_assistenza_anomalie.Location = New System.Drawing.Point(21, 119)
        Me.bt_assistenza_anomalie.Name = "bt_assistenza_anomalie"
        Me.bt_assistenza_anomalie.Size = New System.Drawing.Size(141, 38)
        Me.bt_assistenza_anomalie.TabIndex = 1
        Me.bt_assistenza_anomalie.Text = "ANOMALIE"
        Me.bt_assistenza_anomalie.UseVisualStyleBackColor = False
        '
        'bt_assistenza_ticket
        '
        Me.bt_assistenza_ticket.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_assistenza_ticket.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_assistenza_ticket.FlatAppearance.BorderSize = 0
        Me.bt_assistenza_ticket.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.bt_assistenza_ticket.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.bt_assistenza_ticket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_assistenza_ticket.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_assistenza_ticket.ForeColor = System.Drawing.Color.White
        Me.bt_assistenza_ticket.Location = New System.Drawing.Point(21, 35)
        Me.bt_assistenza_ticket.Name = "bt_assistenza_ticket"
        Me.bt_assistenza_ticket.Size = New System.Drawing.Size(141, 38)
        Me.bt_assistenza_ticket.TabIndex = 0
        Me.bt_assistenza_ticket.Text = "TICKET"
        Me.bt_assistenza_ticket.UseVisualStyleBackColor = False
        '
        'lb_titolo_assistenza
        '
        Me.lb_titolo_assistenza.AutoSize = True
        Me.lb_titolo_assistenza.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titolo_assistenza.Location = New System.Drawing.Point(6, 35)
        Me.lb_titolo_assistenza.Name = "lb_titolo_assistenza"
        Me.lb_titolo_assistenza.Size = New System.Drawing.Size(147, 32)
        Me.lb_titolo_assistenza.TabIndex = 0
        Me.lb_titolo_assistenza.Text = "Assistenza"
        '
        'pn_carrello
        '
        Me.pn_carrello.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_carrello.BackColor = System.Drawing.Color.White
        Me.pn_carrello.Controls.Add(Me.pn_carrello_cart)
        Me.pn_carrello.Controls.Add(Me.pn_carrello_listaprodotti)
        Me.pn_carrello.Controls.Add(Me.Panel26)
        Me.pn_carrello.Location = New System.Drawing.Point(0, 0)
        Me.pn_carrello.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_carrello.Name = "pn_carrello"
        Me.pn_carrello.Size = New System.Drawing.Size(900, 479)
        Me.pn_carrello.TabIndex = 14
        Me.pn_carrello.Visible = False
        '
        'pn_carrello_cart
        '
        Me.pn_carrello_cart.Controls.Add(Me.Label43)
        Me.pn_carrello_cart.Controls.Add(Me.Label42)
        Me.pn_carrello_cart.Controls.Add(Me.Label41)
        Me.pn_carrello_cart.Controls.Add(Me.Label39)
        Me.pn_carrello_cart.Controls.Add(Me.Label38)
        Me.pn_carrello_cart.Controls.Add(Me.lb_carrello_totale_valore)
        Me.pn_carrello_cart.Controls.Add(Me.lb_carrello_totale)
        Me.pn_carrello_cart.Controls.Add(Me.dp_carrello_tipospedizione)
        Me.pn_carrello_cart.Controls.Add(Me.gv_carrello_cart_listaprodotti)
        Me.pn_carrello_cart.Location = New System.Drawing.Point(186, 5)
        Me.pn_carrello_cart.Name = "pn_carrello_cart"
        Me.pn_carrello_cart.Size = New System.Drawing.Size(711, 471)
        Me.pn_carrello_cart.TabIndex = 4
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(3, 234)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(208, 19)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "Seleziona tipo spedizione"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(635, 371)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(53, 16)
        Me.Label42.TabIndex = 11
        Me.Label42.Text = "Label16"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(635, 397)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 16)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "Label16"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(454, 369)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(145, 19)
        Me.Label39.TabIndex = 9
        Me.Label39.Text = "Costo spedizione"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(568, 396)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 19)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "IVA"
        '
        'lb_carrello_totale_valore
        '
        Me.lb_carrello_totale_valore.AutoSize = True
        Me.lb_carrello_totale_valore.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_carrello_totale_valore.Location = New System.Drawing.Point(635, 422)
        Me.lb_carrello_totale_valore.Name = "lb_carrello_totale_valore"
        Me.lb_carrello_totale_valore.Size = New System.Drawing.Size(53, 16)
        Me.lb_carrello_totale_valore.TabIndex = 6
        Me.lb_carrello_totale_valore.Text = "Label16"
        '
        'lb_carrello_totale
        '
        Me.lb_carrello_totale.AutoSize = True
        Me.lb_carrello_totale.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_carrello_totale.Location = New System.Drawing.Point(550, 420)
        Me.lb_carrello_totale.Name = "lb_carrello_totale"
        Me.lb_carrello_totale.Size = New System.Drawing.Size(56, 19)
        Me.lb_carrello_totale.TabIndex = 5
        Me.lb_carrello_totale.Text = "Totale"
        '
        'dp_carrello_tipospedizione
        '
        Me.dp_carrello_tipospedizione.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp_carrello_tipospedizione.FormattingEnabled = True
        Me.dp_carrello_tipospedizione.Location = New System.Drawing.Point(6, 257)
        Me.dp_carrello_tipospedizione.Name = "dp_carrello_tipospedizione"
        Me.dp_carrello_tipospedizione.Size = New System.Drawing.Size(420, 26)
        Me.dp_carrello_tipospedizione.TabIndex = 4
        '
        'gv_carrello_cart_listaprodotti
        '
        Me.gv_carrello_cart_listaprodotti.AllowUserToAddRows = False
        Me.gv_carrello_cart_listaprodotti.AllowUserToDeleteRows = False
        Me.gv_carrello_cart_listaprodotti.AllowUserToResizeColumns = False
        Me.gv_carrello_cart_listaprodotti.AllowUserToResizeRows = False
        Me.gv_carrello_cart_listaprodotti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gv_carrello_cart_listaprodotti.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_carrello_cart_listaprodotti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gv_carrello_cart_listaprodotti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_carrello_cart_listaprodotti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.gv_carrello_cart_listaprodotti.Cursor = System.Windows.Forms.Cursors.Default
        Me.gv_carrello_cart_listaprodotti.Location = New System.Drawing.Point(3, 3)
        Me.gv_carrello_cart_listaprodotti.MultiSelect = False
        Me.gv_carrello_cart_listaprodotti.Name = "gv_carrello_cart_listaprodotti"
        Me.gv_carrello_cart_listaprodotti.ReadOnly = True
        Me.gv_carrello_cart_listaprodotti.RowHeadersVisible = False
        Me.gv_carrello_cart_listaprodotti.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv_carrello_cart_listaprodotti.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gv_carrello_cart_listaprodotti.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.gv_carrello_cart_listaprodotti.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_carrello_cart_listaprodotti.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_carrello_cart_listaprodotti.RowTemplate.Height = 44
        Me.gv_carrello_cart_listaprodotti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_carrello_cart_listaprodotti.ShowCellErrors = False
        Me.gv_carrello_cart_listaprodotti.ShowCellToolTips = False
        Me.gv_carrello_cart_listaprodotti.ShowEditingIcon = False
        Me.gv_carrello_cart_listaprodotti.ShowRowErrors = False
        Me.gv_carrello_cart_listaprodotti.Size = New System.Drawing.Size(705, 205)
        Me.gv_carrello_cart_listaprodotti.TabIndex = 3
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "nomeprodotto"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn12.FillWeight = 150.0!
        Me.DataGridViewTextBoxColumn12.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "codice_prodotto"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Codice prodotto"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 134
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "qta"
        Me.DataGridViewTextBoxColumn15.FillWeight = 50.0!
        Me.DataGridViewTextBoxColumn15.HeaderText = "qta"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "prezzo"
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn16.FillWeight = 50.0!
        Me.DataGridViewTextBoxColumn16.HeaderText = "Prezzo"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'pn_carrello_listaprodotti
        '
        Me.pn_carrello_listaprodotti.Controls.Add(Me.gv_carrellao_listaprodotti)
        Me.pn_carrello_listaprodotti.Location = New System.Drawing.Point(186, 5)
        Me.pn_carrello_listaprodotti.Name = "pn_carrello_listaprodotti"
        Me.pn_carrello_listaprodotti.Size = New System.Drawing.Size(711, 471)
        Me.pn_carrello_listaprodotti.TabIndex = 4
        '
        'gv_carrellao_listaprodotti
        '
        Me.gv_carrellao_listaprodotti.AllowUserToAddRows = False
        Me.gv_carrellao_listaprodotti.AllowUserToDeleteRows = False
        Me.gv_carrellao_listaprodotti.AllowUserToResizeColumns = False
        Me.gv_carrellao_listaprodotti.AllowUserToResizeRows = False
        Me.gv_carrellao_listaprodotti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gv_carrellao_listaprodotti.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_carrellao_listaprodotti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gv_carrellao_listaprodotti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_carrellao_listaprodotti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.gv_listaprodotti_codiceprodotto, Me.gv_carrello_prezzo, Me.gv_listacarrello_compra})
        Me.gv_carrellao_listaprodotti.Cursor = System.Windows.Forms.Cursors.Default
        Me.gv_carrellao_listaprodotti.Location = New System.Drawing.Point(6, 5)
        Me.gv_carrellao_listaprodotti.MultiSelect = False
        Me.gv_carrellao_listaprodotti.Name = "gv_carrellao_listaprodotti"
        Me.gv_carrellao_listaprodotti.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_carrellao_listaprodotti.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.gv_carrellao_listaprodotti.RowHeadersVisible = False
        Me.gv_carrellao_listaprodotti.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv_carrellao_listaprodotti.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gv_carrellao_listaprodotti.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.gv_carrellao_listaprodotti.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_carrellao_listaprodotti.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_carrellao_listaprodotti.RowTemplate.Height = 44
        Me.gv_carrellao_listaprodotti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_carrellao_listaprodotti.ShowCellErrors = False
        Me.gv_carrellao_listaprodotti.ShowCellToolTips = False
        Me.gv_carrellao_listaprodotti.ShowEditingIcon = False
        Me.gv_carrellao_listaprodotti.ShowRowErrors = False
        Me.gv_carrellao_listaprodotti.Size = New System.Drawing.Size(696, 458)
        Me.gv_carrellao_listaprodotti.TabIndex = 3
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "titolo"
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn11.FillWeight = 210.9279!
        Me.DataGridViewTextBoxColumn11.HeaderText = "Prodotto"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'gv_listaprodotti_codiceprodotto
        '
        Me.gv_listaprodotti_codiceprodotto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listaprodotti_codiceprodotto.DataPropertyName = "codice_prodotto"
        Me.gv_listaprodotti_codiceprodotto.FillWeight = 70.70474!
        Me.gv_listaprodotti_codiceprodotto.HeaderText = "Codice prodotto"
        Me.gv_listaprodotti_codiceprodotto.Name = "gv_listaprodotti_codiceprodotto"
        Me.gv_listaprodotti_codiceprodotto.ReadOnly = True
        '
        'gv_carrello_prezzo
        '
        Me.gv_carrello_prezzo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_carrello_prezzo.DataPropertyName = "prezzo"
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.Format = "C2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.gv_carrello_prezzo.DefaultCellStyle = DataGridViewCellStyle10
        Me.gv_carrello_prezzo.FillWeight = 50.13361!
        Me.gv_carrello_prezzo.HeaderText = "Prezzo"
        Me.gv_carrello_prezzo.Name = "gv_carrello_prezzo"
        Me.gv_carrello_prezzo.ReadOnly = True
        '
        'gv_listacarrello_compra
        '
        Me.gv_listacarrello_compra.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listacarrello_compra.FillWeight = 30.0!
        Me.gv_listacarrello_compra.HeaderText = ""
        Me.gv_listacarrello_compra.Image = CType(resources.GetObject("gv_listacarrello_compra.Image"), System.Drawing.Image)
        Me.gv_listacarrello_compra.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.gv_listacarrello_compra.Name = "gv_listacarrello_compra"
        Me.gv_listacarrello_compra.ReadOnly = True
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel26.Controls.Add(Me.bt_esci_carrello)
        Me.Panel26.Controls.Add(Me.bt_carrello)
        Me.Panel26.Controls.Add(Me.treeview_carrello_categorie)
        Me.Panel26.Location = New System.Drawing.Point(0, 0)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(180, 479)
        Me.Panel26.TabIndex = 0
        '
        'bt_esci_carrello
        '
        Me.bt_esci_carrello.BackColor = System.Drawing.Color.Red
        Me.bt_esci_carrello.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_esci_carrello.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.bt_esci_carrello.ForeColor = System.Drawing.Color.White
        Me.bt_esci_carrello.Location = New System.Drawing.Point(49, 415)
        Me.bt_esci_carrello.Name = "bt_esci_carrello"
    End Sub

End Class
