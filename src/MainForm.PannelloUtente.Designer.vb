Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.bt_esci_carrello.Size = New System.Drawing.Size(70, 28)
        Me.bt_esci_carrello.TabIndex = 13
        Me.bt_esci_carrello.Text = "ESCI"
        Me.bt_esci_carrello.UseVisualStyleBackColor = False
        '
        'bt_carrello
        '
        Me.bt_carrello.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_carrello.FlatAppearance.BorderSize = 0
        Me.bt_carrello.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_carrello.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_carrello.ForeColor = System.Drawing.Color.White
        Me.bt_carrello.Location = New System.Drawing.Point(3, 357)
        Me.bt_carrello.Name = "bt_carrello"
        Me.bt_carrello.Size = New System.Drawing.Size(172, 35)
        Me.bt_carrello.TabIndex = 12
        Me.bt_carrello.Text = "CARRELLO"
        Me.bt_carrello.UseVisualStyleBackColor = False
        Me.bt_carrello.Visible = False
        '
        'treeview_carrello_categorie
        '
        Me.treeview_carrello_categorie.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeview_carrello_categorie.Location = New System.Drawing.Point(3, 5)
        Me.treeview_carrello_categorie.Name = "treeview_carrello_categorie"
        Me.treeview_carrello_categorie.Size = New System.Drawing.Size(172, 346)
        Me.treeview_carrello_categorie.TabIndex = 0
        '
        'pn_loading
        '
        Me.pn_loading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_loading.BackColor = System.Drawing.Color.White
        Me.pn_loading.Controls.Add(Me.Panel4)
        Me.pn_loading.Location = New System.Drawing.Point(0, 0)
        Me.pn_loading.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_loading.Name = "pn_loading"
        Me.pn_loading.Size = New System.Drawing.Size(900, 479)
        Me.pn_loading.TabIndex = 11
        Me.pn_loading.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.Panel4.Controls.Add(Me.ProgressBar1)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Location = New System.Drawing.Point(12, 75)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(877, 397)
        Me.Panel4.TabIndex = 1
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(29, 155)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(830, 56)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(30, 110)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(281, 32)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Caricamento in corso."
        '
        'pn_pannelloutente
        '
        Me.pn_pannelloutente.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_pannelloutente.BackColor = System.Drawing.Color.White
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_strumenti)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_servizi)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_coupon)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_fatture)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_cambiopw)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_datianagrafici)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_ordini)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_formazione)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_assistenza)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_prodotti)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_download)
        Me.pn_pannelloutente.Controls.Add(Me.pn_pannelloutente_header)
        Me.pn_pannelloutente.Controls.Add(Me.Panel8)
        Me.pn_pannelloutente.Location = New System.Drawing.Point(0, 0)
        Me.pn_pannelloutente.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_pannelloutente.Name = "pn_pannelloutente"
        Me.pn_pannelloutente.Size = New System.Drawing.Size(900, 479)
        Me.pn_pannelloutente.TabIndex = 7
        Me.pn_pannelloutente.Visible = False
        '
        'pn_pannelloutente_strumenti
        '
        Me.pn_pannelloutente_strumenti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_strumenti.Controls.Add(Me.Panel25)
        Me.pn_pannelloutente_strumenti.Controls.Add(Me.Label15)
        Me.pn_pannelloutente_strumenti.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_strumenti.Name = "pn_pannelloutente_strumenti"
        Me.pn_pannelloutente_strumenti.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_strumenti.TabIndex = 8
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel25.Controls.Add(Me.gv_pannelloutente_strumenti)
        Me.Panel25.Location = New System.Drawing.Point(4, 24)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(757, 406)
        Me.Panel25.TabIndex = 10
        '
        'gv_pannelloutente_strumenti
        '
        Me.gv_pannelloutente_strumenti.AllowUserToAddRows = False
        Me.gv_pannelloutente_strumenti.AllowUserToDeleteRows = False
        Me.gv_pannelloutente_strumenti.AllowUserToResizeColumns = False
        Me.gv_pannelloutente_strumenti.AllowUserToResizeRows = False
        Me.gv_pannelloutente_strumenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gv_pannelloutente_strumenti.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle89.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_pannelloutente_strumenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle89
        Me.gv_pannelloutente_strumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_pannelloutente_strumenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn10})
        Me.gv_pannelloutente_strumenti.Cursor = System.Windows.Forms.Cursors.Default
        Me.gv_pannelloutente_strumenti.Location = New System.Drawing.Point(4, 7)
        Me.gv_pannelloutente_strumenti.MultiSelect = False
        Me.gv_pannelloutente_strumenti.Name = "gv_pannelloutente_strumenti"
        Me.gv_pannelloutente_strumenti.ReadOnly = True
        Me.gv_pannelloutente_strumenti.RowHeadersVisible = False
        Me.gv_pannelloutente_strumenti.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv_pannelloutente_strumenti.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gv_pannelloutente_strumenti.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.gv_pannelloutente_strumenti.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_pannelloutente_strumenti.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_pannelloutente_strumenti.RowTemplate.Height = 44
        Me.gv_pannelloutente_strumenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_pannelloutente_strumenti.ShowCellErrors = False
        Me.gv_pannelloutente_strumenti.ShowCellToolTips = False
        Me.gv_pannelloutente_strumenti.ShowEditingIcon = False
        Me.gv_pannelloutente_strumenti.ShowRowErrors = False
        Me.gv_pannelloutente_strumenti.Size = New System.Drawing.Size(748, 393)
        Me.gv_pannelloutente_strumenti.TabIndex = 2
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "nome_strumento"
        DataGridViewCellStyle90.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle90
        Me.DataGridViewTextBoxColumn8.HeaderText = "Strumento"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 99
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "descrizione"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 106
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 16)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Lista strumenti"
        '
        'pn_pannelloutente_servizi
        '
        Me.pn_pannelloutente_servizi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_servizi.Controls.Add(Me.Panel24)
        Me.pn_pannelloutente_servizi.Controls.Add(Me.Label14)
        Me.pn_pannelloutente_servizi.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_servizi.Name = "pn_pannelloutente_servizi"
        Me.pn_pannelloutente_servizi.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_servizi.TabIndex = 7
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel24.Controls.Add(Me.gv_pannelloutente_servizi)
        Me.Panel24.Location = New System.Drawing.Point(4, 24)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(757, 406)
        Me.Panel24.TabIndex = 8
        '
        'gv_pannelloutente_servizi
        '
        Me.gv_pannelloutente_servizi.AllowUserToAddRows = False
        Me.gv_pannelloutente_servizi.AllowUserToDeleteRows = False
        Me.gv_pannelloutente_servizi.AllowUserToResizeColumns = False
        Me.gv_pannelloutente_servizi.AllowUserToResizeRows = False
        Me.gv_pannelloutente_servizi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gv_pannelloutente_servizi.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle91.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle91.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle91.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle91.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle91.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle91.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_pannelloutente_servizi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle91
        Me.gv_pannelloutente_servizi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_pannelloutente_servizi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.data_acquisto, Me.Data_inizio, Me.data_scadenza})
        Me.gv_pannelloutente_servizi.Cursor = System.Windows.Forms.Cursors.Default
        Me.gv_pannelloutente_servizi.Location = New System.Drawing.Point(4, 7)
        Me.gv_pannelloutente_servizi.MultiSelect = False
        Me.gv_pannelloutente_servizi.Name = "gv_pannelloutente_servizi"
        Me.gv_pannelloutente_servizi.ReadOnly = True
        Me.gv_pannelloutente_servizi.RowHeadersVisible = False
        Me.gv_pannelloutente_servizi.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv_pannelloutente_servizi.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gv_pannelloutente_servizi.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.gv_pannelloutente_servizi.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_pannelloutente_servizi.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_pannelloutente_servizi.RowTemplate.Height = 44
        Me.gv_pannelloutente_servizi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_pannelloutente_servizi.ShowCellErrors = False
        Me.gv_pannelloutente_servizi.ShowCellToolTips = False
        Me.gv_pannelloutente_servizi.ShowEditingIcon = False
        Me.gv_pannelloutente_servizi.ShowRowErrors = False
        Me.gv_pannelloutente_servizi.Size = New System.Drawing.Size(748, 393)
        Me.gv_pannelloutente_servizi.TabIndex = 2
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "prodotto"
        DataGridViewCellStyle92.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle92
        Me.DataGridViewTextBoxColumn7.HeaderText = "Prodotto"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 88
        '
        'data_acquisto
        '
        Me.data_acquisto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.data_acquisto.DataPropertyName = "data_acquisto"
        Me.data_acquisto.HeaderText = "Data acquisto"
        Me.data_acquisto.Name = "data_acquisto"
        Me.data_acquisto.ReadOnly = True
        Me.data_acquisto.Width = 118
        '
        'Data_inizio
        '
        Me.Data_inizio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Data_inizio.DataPropertyName = "data_inizio"
        Me.Data_inizio.HeaderText = "Data inizio"
        Me.Data_inizio.Name = "Data_inizio"
        Me.Data_inizio.ReadOnly = True
        Me.Data_inizio.Width = 99
        '
        'data_scadenza
        '
        Me.data_scadenza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.data_scadenza.DataPropertyName = "data_scadenza"
        Me.data_scadenza.HeaderText = "Data scadenza"
        Me.data_scadenza.Name = "data_scadenza"
        Me.data_scadenza.ReadOnly = True
        Me.data_scadenza.Width = 122
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Lista servizi"
        '
        'pn_pannelloutente_coupon
        '
        Me.pn_pannelloutente_coupon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_coupon.Controls.Add(Me.Panel23)
        Me.pn_pannelloutente_coupon.Controls.Add(Me.Label13)
        Me.pn_pannelloutente_coupon.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_coupon.Name = "pn_pannelloutente_coupon"
        Me.pn_pannelloutente_coupon.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_coupon.TabIndex = 6
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel23.Controls.Add(Me.gv_pannelloutente_listacoupon)
        Me.Panel23.Location = New System.Drawing.Point(4, 24)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(757, 406)
        Me.Panel23.TabIndex = 6
        '
        'gv_pannelloutente_listacoupon
        '
        Me.gv_pannelloutente_listacoupon.AllowUserToAddRows = False
        Me.gv_pannelloutente_listacoupon.AllowUserToDeleteRows = False
        Me.gv_pannelloutente_listacoupon.AllowUserToResizeColumns = False
        Me.gv_pannelloutente_listacoupon.AllowUserToResizeRows = False
        Me.gv_pannelloutente_listacoupon.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gv_pannelloutente_listacoupon.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle93.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle93.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_pannelloutente_listacoupon.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle93
        Me.gv_pannelloutente_listacoupon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_pannelloutente_listacoupon.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gv_listacoupon_codice, Me.gv_listacoupon_descrizione, Me.gv_listacoupon_datautilizzo})
        Me.gv_pannelloutente_listacoupon.Cursor = System.Windows.Forms.Cursors.Default
        Me.gv_pannelloutente_listacoupon.Location = New System.Drawing.Point(4, 7)
        Me.gv_pannelloutente_listacoupon.MultiSelect = False
        Me.gv_pannelloutente_listacoupon.Name = "gv_pannelloutente_listacoupon"
        Me.gv_pannelloutente_listacoupon.ReadOnly = True
        Me.gv_pannelloutente_listacoupon.RowHeadersVisible = False
        Me.gv_pannelloutente_listacoupon.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv_pannelloutente_listacoupon.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gv_pannelloutente_listacoupon.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.gv_pannelloutente_listacoupon.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_pannelloutente_listacoupon.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_pannelloutente_listacoupon.RowTemplate.Height = 44
        Me.gv_pannelloutente_listacoupon.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_pannelloutente_listacoupon.ShowCellErrors = False
        Me.gv_pannelloutente_listacoupon.ShowCellToolTips = False
        Me.gv_pannelloutente_listacoupon.ShowEditingIcon = False
        Me.gv_pannelloutente_listacoupon.ShowRowErrors = False
        Me.gv_pannelloutente_listacoupon.Size = New System.Drawing.Size(748, 393)
        Me.gv_pannelloutente_listacoupon.TabIndex = 1
        '
        'gv_listacoupon_codice
        '
        Me.gv_listacoupon_codice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listacoupon_codice.DataPropertyName = "Codice"
        Me.gv_listacoupon_codice.HeaderText = "Codice"
        Me.gv_listacoupon_codice.Name = "gv_listacoupon_codice"
        Me.gv_listacoupon_codice.ReadOnly = True
        '
        'gv_listacoupon_descrizione
        '
        Me.gv_listacoupon_descrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listacoupon_descrizione.DataPropertyName = "Descrizione"
        Me.gv_listacoupon_descrizione.HeaderText = "Descrizione"
        Me.gv_listacoupon_descrizione.Name = "gv_listacoupon_descrizione"
        Me.gv_listacoupon_descrizione.ReadOnly = True
        '
        'gv_listacoupon_datautilizzo
        '
        Me.gv_listacoupon_datautilizzo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listacoupon_datautilizzo.DataPropertyName = "data_utilizzo"
        DataGridViewCellStyle94.Format = "d"
        DataGridViewCellStyle94.NullValue = "Non utilizzato"
        Me.gv_listacoupon_datautilizzo.DefaultCellStyle = DataGridViewCellStyle94
        Me.gv_listacoupon_datautilizzo.HeaderText = "Data Utilizzo"
        Me.gv_listacoupon_datautilizzo.Name = "gv_listacoupon_datautilizzo"
        Me.gv_listacoupon_datautilizzo.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 16)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Lista coupon"
        '
        'pn_pannelloutente_fatture
        '
        Me.pn_pannelloutente_fatture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_fatture.Controls.Add(Me.Panel22)
        Me.pn_pannelloutente_fatture.Controls.Add(Me.Label40)
        Me.pn_pannelloutente_fatture.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_fatture.Name = "pn_pannelloutente_fatture"
        Me.pn_pannelloutente_fatture.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_fatture.TabIndex = 5
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel22.Controls.Add(Me.gv_pannelloutente_listafatture)
        Me.Panel22.Location = New System.Drawing.Point(4, 22)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(757, 406)
        Me.Panel22.TabIndex = 4
        '
        'gv_pannelloutente_listafatture
        '
        Me.gv_pannelloutente_listafatture.AllowUserToAddRows = False
        Me.gv_pannelloutente_listafatture.AllowUserToDeleteRows = False
        Me.gv_pannelloutente_listafatture.AllowUserToResizeColumns = False
        Me.gv_pannelloutente_listafatture.AllowUserToResizeRows = False
        Me.gv_pannelloutente_listafatture.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gv_pannelloutente_listafatture.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle95.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle95.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle95.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle95.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle95.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle95.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_pannelloutente_listafatture.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle95
        Me.gv_pannelloutente_listafatture.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_pannelloutente_listafatture.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gv_listafatture_numero_fattura, Me.gv_listafattura_id_ordine, Me.gv_listafatture_dataordine, Me.gv_listafattura_totale})
        Me.gv_pannelloutente_listafatture.Cursor = System.Windows.Forms.Cursors.Default
        Me.gv_pannelloutente_listafatture.Location = New System.Drawing.Point(6, 7)
        Me.gv_pannelloutente_listafatture.MultiSelect = False
        Me.gv_pannelloutente_listafatture.Name = "gv_pannelloutente_listafatture"
        Me.gv_pannelloutente_listafatture.ReadOnly = True
        Me.gv_pannelloutente_listafatture.RowHeadersVisible = False
        Me.gv_pannelloutente_listafatture.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gv_pannelloutente_listafatture.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gv_pannelloutente_listafatture.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.gv_pannelloutente_listafatture.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_pannelloutente_listafatture.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_pannelloutente_listafatture.RowTemplate.Height = 44
        Me.gv_pannelloutente_listafatture.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_pannelloutente_listafatture.ShowCellErrors = False
        Me.gv_pannelloutente_listafatture.ShowCellToolTips = False
        Me.gv_pannelloutente_listafatture.ShowEditingIcon = False
        Me.gv_pannelloutente_listafatture.ShowRowErrors = False
        Me.gv_pannelloutente_listafatture.Size = New System.Drawing.Size(748, 393)
        Me.gv_pannelloutente_listafatture.TabIndex = 0
        '
        'gv_listafatture_numero_fattura
        '
        Me.gv_listafatture_numero_fattura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listafatture_numero_fattura.DataPropertyName = "numero_fattura"
        Me.gv_listafatture_numero_fattura.HeaderText = "Numero fattura"
        Me.gv_listafatture_numero_fattura.Name = "gv_listafatture_numero_fattura"
        Me.gv_listafatture_numero_fattura.ReadOnly = True
        '
        'gv_listafattura_id_ordine
        '
        Me.gv_listafattura_id_ordine.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listafattura_id_ordine.DataPropertyName = "id"
        Me.gv_listafattura_id_ordine.HeaderText = "ID Ordine"
        Me.gv_listafattura_id_ordine.Name = "gv_listafattura_id_ordine"
        Me.gv_listafattura_id_ordine.ReadOnly = True
        '
        'gv_listafatture_dataordine
        '
        Me.gv_listafatture_dataordine.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listafatture_dataordine.DataPropertyName = "data_ordine"
        DataGridViewCellStyle96.Format = "d"
        DataGridViewCellStyle96.NullValue = Nothing
        Me.gv_listafatture_dataordine.DefaultCellStyle = DataGridViewCellStyle96
        Me.gv_listafatture_dataordine.HeaderText = "Data Ordine"
        Me.gv_listafatture_dataordine.Name = "gv_listafatture_dataordine"
        Me.gv_listafatture_dataordine.ReadOnly = True
        '
        'gv_listafattura_totale
        '
        Me.gv_listafattura_totale.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_listafattura_totale.DataPropertyName = "Totale"
        DataGridViewCellStyle97.Format = "C2"
        DataGridViewCellStyle97.NullValue = Nothing
        Me.gv_listafattura_totale.DefaultCellStyle = DataGridViewCellStyle97
        Me.gv_listafattura_totale.HeaderText = "Totale"
        Me.gv_listafattura_totale.Name = "gv_listafattura_totale"
        Me.gv_listafattura_totale.ReadOnly = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label40.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 6)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(82, 16)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "Elenco fatture"
        '
        'pn_pannelloutente_cambiopw
        '
        Me.pn_pannelloutente_cambiopw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_cambiopw.Controls.Add(Me.Panel21)
        Me.pn_pannelloutente_cambiopw.Controls.Add(Me.Label12)
        Me.pn_pannelloutente_cambiopw.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_cambiopw.Name = "pn_pannelloutente_cambiopw"
        Me.pn_pannelloutente_cambiopw.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_cambiopw.TabIndex = 4
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel21.Controls.Add(Me.Button1)
        Me.Panel21.Controls.Add(Me.Label37)
        Me.Panel21.Controls.Add(Me.TextBox5)
        Me.Panel21.Controls.Add(Me.Label36)
        Me.Panel21.Controls.Add(Me.TextBox4)
        Me.Panel21.Controls.Add(Me.Label35)
        Me.Panel21.Controls.Add(Me.InputTextBox)
        Me.Panel21.Location = New System.Drawing.Point(6, 25)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(757, 211)
        Me.Panel21.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(595, 166)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(149, 35)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "CAMBIA PASSWORD"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(541, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(121, 18)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Ripeti password"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(544, 39)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(200, 26)
        Me.TextBox5.TabIndex = 6
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(280, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(124, 18)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Nuova password"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(283, 39)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(200, 26)
        Me.TextBox4.TabIndex = 4
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(3, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(136, 18)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Vecchia password"
        '
        'InputTextBox
        '
        Me.InputTextBox.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputTextBox.Location = New System.Drawing.Point(6, 39)
        Me.InputTextBox.Name = "InputTextBox"
        Me.InputTextBox.Size = New System.Drawing.Size(200, 26)
        Me.InputTextBox.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 16)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Cambio password"
        '
        'pn_pannelloutente_datianagrafici
        '
        Me.pn_pannelloutente_datianagrafici.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_datianagrafici.Controls.Add(Me.Panel17)
        Me.pn_pannelloutente_datianagrafici.Controls.Add(Me.Label11)
        Me.pn_pannelloutente_datianagrafici.ForeColor = System.Drawing.Color.White
        Me.pn_pannelloutente_datianagrafici.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_datianagrafici.Name = "pn_pannelloutente_datianagrafici"
        Me.pn_pannelloutente_datianagrafici.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_datianagrafici.TabIndex = 3
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel17.Controls.Add(Me.bt_anagrafica_Salva)
        Me.Panel17.Controls.Add(Me.Label34)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_cellulare)
        Me.Panel17.Controls.Add(Me.Label33)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_telefono)
        Me.Panel17.Controls.Add(Me.Label32)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_email)
        Me.Panel17.Controls.Add(Me.dp_anagrafica_comune)
        Me.Panel17.Controls.Add(Me.Label31)
        Me.Panel17.Controls.Add(Me.dp_anagrafica_provincia)
        Me.Panel17.Controls.Add(Me.Label30)
        Me.Panel17.Controls.Add(Me.Label29)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_cap)
        Me.Panel17.Controls.Add(Me.Label28)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_indirizzo)
        Me.Panel17.Controls.Add(Me.Label27)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_paratitaiva)
        Me.Panel17.Controls.Add(Me.Label26)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_codicefiscale)
        Me.Panel17.Controls.Add(Me.Label25)
        Me.Panel17.Controls.Add(Me.tx_anagrafrica_cognome)
        Me.Panel17.Controls.Add(Me.Label24)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_nome)
        Me.Panel17.Controls.Add(Me.Label23)
        Me.Panel17.Controls.Add(Me.tx_anagrafica_ragionesociale)
        Me.Panel17.ForeColor = System.Drawing.Color.Coral
        Me.Panel17.Location = New System.Drawing.Point(4, 25)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(754, 400)
        Me.Panel17.TabIndex = 1
        '
        'bt_anagrafica_Salva
        '
        Me.bt_anagrafica_Salva.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_anagrafica_Salva.FlatAppearance.BorderSize = 0
        Me.bt_anagrafica_Salva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_anagrafica_Salva.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_anagrafica_Salva.ForeColor = System.Drawing.Color.White
        Me.bt_anagrafica_Salva.Location = New System.Drawing.Point(654, 356)
        Me.bt_anagrafica_Salva.Name = "bt_anagrafica_Salva"
        Me.bt_anagrafica_Salva.Size = New System.Drawing.Size(92, 35)
        Me.bt_anagrafica_Salva.TabIndex = 12
        Me.bt_anagrafica_Salva.Text = "SALVA"
        Me.bt_anagrafica_Salva.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(283, 288)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 18)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Cellulare"
        '
        'tx_anagrafica_cellulare
        '
        Me.tx_anagrafica_cellulare.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_cellulare.Location = New System.Drawing.Point(286, 309)
        Me.tx_anagrafica_cellulare.Name = "tx_anagrafica_cellulare"
        Me.tx_anagrafica_cellulare.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_cellulare.TabIndex = 23
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(16, 288)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 18)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "Telefono"
        '
        'tx_anagrafica_telefono
        '
        Me.tx_anagrafica_telefono.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_telefono.Location = New System.Drawing.Point(19, 309)
        Me.tx_anagrafica_telefono.Name = "tx_anagrafica_telefono"
        Me.tx_anagrafica_telefono.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_telefono.TabIndex = 21
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(543, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 18)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "E-Mail"
        '
        'tx_anagrafica_email
        '
        Me.tx_anagrafica_email.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_email.Location = New System.Drawing.Point(546, 95)
        Me.tx_anagrafica_email.Name = "tx_anagrafica_email"
        Me.tx_anagrafica_email.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_email.TabIndex = 19
        '
        'dp_anagrafica_comune
        '
        Me.dp_anagrafica_comune.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp_anagrafica_comune.FormattingEnabled = True
        Me.dp_anagrafica_comune.Location = New System.Drawing.Point(285, 233)
        Me.dp_anagrafica_comune.Name = "dp_anagrafica_comune"
        Me.dp_anagrafica_comune.Size = New System.Drawing.Size(200, 28)
        Me.dp_anagrafica_comune.TabIndex = 18
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(281, 212)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 18)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "Comune"
        '
        'dp_anagrafica_provincia
        '
        Me.dp_anagrafica_provincia.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dp_anagrafica_provincia.FormattingEnabled = True
        Me.dp_anagrafica_provincia.Location = New System.Drawing.Point(17, 236)
        Me.dp_anagrafica_provincia.Name = "dp_anagrafica_provincia"
        Me.dp_anagrafica_provincia.Size = New System.Drawing.Size(200, 28)
        Me.dp_anagrafica_provincia.TabIndex = 16
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(14, 214)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(73, 18)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "Provincia"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(281, 144)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 18)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "CAP"
        '
        'tx_anagrafica_cap
        '
        Me.tx_anagrafica_cap.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_cap.Location = New System.Drawing.Point(285, 165)
        Me.tx_anagrafica_cap.Name = "tx_anagrafica_cap"
        Me.tx_anagrafica_cap.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_cap.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(14, 144)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 18)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "Indirizzo"
        '
        'tx_anagrafica_indirizzo
        '
        Me.tx_anagrafica_indirizzo.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_indirizzo.Location = New System.Drawing.Point(17, 165)
        Me.tx_anagrafica_indirizzo.Name = "tx_anagrafica_indirizzo"
        Me.tx_anagrafica_indirizzo.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_indirizzo.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(281, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 18)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Partita IVA"
        '
        'tx_anagrafica_paratitaiva
        '
        Me.tx_anagrafica_paratitaiva.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_paratitaiva.Location = New System.Drawing.Point(284, 95)
        Me.tx_anagrafica_paratitaiva.Name = "tx_anagrafica_paratitaiva"
        Me.tx_anagrafica_paratitaiva.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_paratitaiva.TabIndex = 8
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(14, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 18)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Codice fiscale"
        '
        'tx_anagrafica_codicefiscale
        '
        Me.tx_anagrafica_codicefiscale.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_codicefiscale.Location = New System.Drawing.Point(17, 94)
        Me.tx_anagrafica_codicefiscale.Name = "tx_anagrafica_codicefiscale"
        Me.tx_anagrafica_codicefiscale.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_codicefiscale.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(543, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 18)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Cognome"
        '
        'tx_anagrafrica_cognome
        '
        Me.tx_anagrafrica_cognome.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafrica_cognome.Location = New System.Drawing.Point(546, 32)
        Me.tx_anagrafrica_cognome.Name = "tx_anagrafrica_cognome"
        Me.tx_anagrafrica_cognome.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafrica_cognome.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(283, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 18)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Nome"
        '
        'tx_anagrafica_nome
        '
        Me.tx_anagrafica_nome.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_nome.Location = New System.Drawing.Point(284, 31)
        Me.tx_anagrafica_nome.Name = "tx_anagrafica_nome"
        Me.tx_anagrafica_nome.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_nome.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(14, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(121, 18)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Ragione sociale"
        '
        'tx_anagrafica_ragionesociale
        '
        Me.tx_anagrafica_ragionesociale.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_anagrafica_ragionesociale.Location = New System.Drawing.Point(17, 31)
        Me.tx_anagrafica_ragionesociale.Name = "tx_anagrafica_ragionesociale"
        Me.tx_anagrafica_ragionesociale.Size = New System.Drawing.Size(200, 26)
        Me.tx_anagrafica_ragionesociale.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Dati anagrafici"
        '
        'pn_pannelloutente_ordini
        '
        Me.pn_pannelloutente_ordini.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_ordini.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_ordini.Name = "pn_pannelloutente_ordini"
        Me.pn_pannelloutente_ordini.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_ordini.TabIndex = 9
        '
        'pn_pannelloutente_assistenza
        '
        Me.pn_pannelloutente_assistenza.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_assistenza.Controls.Add(Me.Label19)
        Me.pn_pannelloutente_assistenza.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_assistenza.Name = "pn_pannelloutente_assistenza"
        Me.pn_pannelloutente_assistenza.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_assistenza.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(18, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Assistenza"
        '
        'pn_pannelloutente_prodotti
        '
        Me.pn_pannelloutente_prodotti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_prodotti.Controls.Add(Me.Label18)
        Me.pn_pannelloutente_prodotti.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_prodotti.Name = "pn_pannelloutente_prodotti"
        Me.pn_pannelloutente_prodotti.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_prodotti.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(18, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Prodotti"
        '
        'pn_pannelloutente_download
        '
        Me.pn_pannelloutente_download.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_download.Controls.Add(Me.Label17)
        Me.pn_pannelloutente_download.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_download.Name = "pn_pannelloutente_download"
        Me.pn_pannelloutente_download.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_download.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(18, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Download"
        '
        'pn_pannelloutente_header
        '
        Me.pn_pannelloutente_header.BackColor = System.Drawing.Color.DimGray
        Me.pn_pannelloutente_header.Controls.Add(Me.lb_pannelloutente_barra_titolo)
        Me.pn_pannelloutente_header.Location = New System.Drawing.Point(123, 3)
        Me.pn_pannelloutente_header.Name = "pn_pannelloutente_header"
        Me.pn_pannelloutente_header.Size = New System.Drawing.Size(765, 25)
        Me.pn_pannelloutente_header.TabIndex = 2
        '
        'lb_pannelloutente_barra_titolo
        '
        Me.lb_pannelloutente_barra_titolo.AutoSize = True
        Me.lb_pannelloutente_barra_titolo.Font = New System.Drawing.Font("Arial Narrow", 12.0!)
        Me.lb_pannelloutente_barra_titolo.ForeColor = System.Drawing.Color.White
        Me.lb_pannelloutente_barra_titolo.Location = New System.Drawing.Point(1, 2)
        Me.lb_pannelloutente_barra_titolo.Name = "lb_pannelloutente_barra_titolo"
        Me.lb_pannelloutente_barra_titolo.Size = New System.Drawing.Size(56, 20)
        Me.lb_pannelloutente_barra_titolo.TabIndex = 0
        Me.lb_pannelloutente_barra_titolo.Text = "Label11"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.DimGray
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_cambiopw)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_esci)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_formazione)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_assistenza)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_download)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_ordini)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_strumenti)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_servizi)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_coupon)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_fatture)
        Me.Panel8.Controls.Add(Me.bt_pannelloutente_datianagrafici)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(119, 479)
        Me.Panel8.TabIndex = 1
        '
        'bt_pannelloutente_cambiopw
        '
        Me.bt_pannelloutente_cambiopw.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_cambiopw.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_cambiopw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_cambiopw.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_cambiopw.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_cambiopw.Location = New System.Drawing.Point(3, 82)
        Me.bt_pannelloutente_cambiopw.Name = "bt_pannelloutente_cambiopw"
        Me.bt_pannelloutente_cambiopw.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_cambiopw.TabIndex = 12
        Me.bt_pannelloutente_cambiopw.Text = "Cambio pw"
        Me.bt_pannelloutente_cambiopw.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_esci
        '
        Me.bt_pannelloutente_esci.BackColor = System.Drawing.Color.Red
        Me.bt_pannelloutente_esci.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_esci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_esci.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_esci.ForeColor = System.Drawing.Color.White
        Me.bt_pannelloutente_esci.Location = New System.Drawing.Point(29, 444)
        Me.bt_pannelloutente_esci.Name = "bt_pannelloutente_esci"
        Me.bt_pannelloutente_esci.Size = New System.Drawing.Size(56, 31)
        Me.bt_pannelloutente_esci.TabIndex = 22
        Me.bt_pannelloutente_esci.Text = "ESCI"
        Me.bt_pannelloutente_esci.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_formazione
        '
        Me.bt_pannelloutente_formazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_formazione.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_formazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_formazione.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_formazione.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_formazione.Location = New System.Drawing.Point(3, 354)
        Me.bt_pannelloutente_formazione.Name = "bt_pannelloutente_formazione"
        Me.bt_pannelloutente_formazione.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_formazione.TabIndex = 21
        Me.bt_pannelloutente_formazione.Text = "Formazione"
        Me.bt_pannelloutente_formazione.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_assistenza
        '
        Me.bt_pannelloutente_assistenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_assistenza.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_assistenza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_assistenza.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_assistenza.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_assistenza.Location = New System.Drawing.Point(3, 320)
        Me.bt_pannelloutente_assistenza.Name = "bt_pannelloutente_assistenza"
        Me.bt_pannelloutente_assistenza.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_assistenza.TabIndex = 20
        Me.bt_pannelloutente_assistenza.Text = "Assistenza"
        Me.bt_pannelloutente_assistenza.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_download
        '
        Me.bt_pannelloutente_download.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_download.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_download.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_download.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_download.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_download.Location = New System.Drawing.Point(3, 286)
        Me.bt_pannelloutente_download.Name = "bt_pannelloutente_download"
        Me.bt_pannelloutente_download.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_download.TabIndex = 18
        Me.bt_pannelloutente_download.Text = "Download"
        Me.bt_pannelloutente_download.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_ordini
        '
        Me.bt_pannelloutente_ordini.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_ordini.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_ordini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_ordini.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_ordini.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_ordini.Location = New System.Drawing.Point(3, 252)
        Me.bt_pannelloutente_ordini.Name = "bt_pannelloutente_ordini"
        Me.bt_pannelloutente_ordini.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_ordini.TabIndex = 17
        Me.bt_pannelloutente_ordini.Text = "Ordini"
        Me.bt_pannelloutente_ordini.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_strumenti
        '
        Me.bt_pannelloutente_strumenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_strumenti.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_strumenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_strumenti.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_strumenti.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_strumenti.Location = New System.Drawing.Point(3, 218)
        Me.bt_pannelloutente_strumenti.Name = "bt_pannelloutente_strumenti"
        Me.bt_pannelloutente_strumenti.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_strumenti.TabIndex = 16
        Me.bt_pannelloutente_strumenti.Text = "Strumenti"
        Me.bt_pannelloutente_strumenti.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_servizi
        '
        Me.bt_pannelloutente_servizi.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_servizi.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_servizi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_servizi.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_servizi.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_servizi.Location = New System.Drawing.Point(3, 184)
        Me.bt_pannelloutente_servizi.Name = "bt_pannelloutente_servizi"
        Me.bt_pannelloutente_servizi.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_servizi.TabIndex = 15
    End Sub
End Class
