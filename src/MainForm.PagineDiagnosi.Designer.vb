Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tx_pannelloticket_descrizioneprobelma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_pannelloticket_descrizioneprobelma.Location = New System.Drawing.Point(16, 150)
        Me.tx_pannelloticket_descrizioneprobelma.Multiline = True
        Me.tx_pannelloticket_descrizioneprobelma.Name = "tx_pannelloticket_descrizioneprobelma"
        Me.tx_pannelloticket_descrizioneprobelma.Size = New System.Drawing.Size(486, 79)
        Me.tx_pannelloticket_descrizioneprobelma.TabIndex = 11
        '
        'lb_pagineticket_titolo_descrizioneproblema
        '
        Me.lb_pagineticket_titolo_descrizioneproblema.AutoSize = True
        Me.lb_pagineticket_titolo_descrizioneproblema.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.lb_pagineticket_titolo_descrizioneproblema.Location = New System.Drawing.Point(13, 130)
        Me.lb_pagineticket_titolo_descrizioneproblema.Name = "lb_pagineticket_titolo_descrizioneproblema"
        Me.lb_pagineticket_titolo_descrizioneproblema.Size = New System.Drawing.Size(174, 17)
        Me.lb_pagineticket_titolo_descrizioneproblema.TabIndex = 10
        Me.lb_pagineticket_titolo_descrizioneproblema.Text = "Descrizione del problema"
        '
        'lb_pannelloticket_titolo_codicierrori
        '
        Me.lb_pannelloticket_titolo_codicierrori.AutoSize = True
        Me.lb_pannelloticket_titolo_codicierrori.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.lb_pannelloticket_titolo_codicierrori.Location = New System.Drawing.Point(16, 8)
        Me.lb_pannelloticket_titolo_codicierrori.Name = "lb_pannelloticket_titolo_codicierrori"
        Me.lb_pannelloticket_titolo_codicierrori.Size = New System.Drawing.Size(121, 17)
        Me.lb_pannelloticket_titolo_codicierrori.TabIndex = 8
        Me.lb_pannelloticket_titolo_codicierrori.Text = "Codici errori (dtc)"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.tx_pannelloticket_targa)
        Me.Panel11.Controls.Add(Me.TextBox3)
        Me.Panel11.Controls.Add(Me.tx_pannellotarga_kmtotali)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Controls.Add(Me.tx_pannelloticket_datiimmatricolazione)
        Me.Panel11.Controls.Add(Me.lb_pannelloticket_titolo_dataimmatricolazione)
        Me.Panel11.Controls.Add(Me.lb_pannelloticket_titolo_telaio)
        Me.Panel11.Controls.Add(Me.tx_pannelloticket_telaio)
        Me.Panel11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel11.Location = New System.Drawing.Point(12, 22)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(519, 159)
        Me.Panel11.TabIndex = 0
        '
        'tx_pannelloticket_targa
        '
        Me.tx_pannelloticket_targa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_pannelloticket_targa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pannelloticket_targa.Location = New System.Drawing.Point(278, 40)
        Me.tx_pannelloticket_targa.Margin = New System.Windows.Forms.Padding(15)
        Me.tx_pannelloticket_targa.Name = "tx_pannelloticket_targa"
        Me.tx_pannelloticket_targa.Size = New System.Drawing.Size(224, 26)
        Me.tx_pannelloticket_targa.TabIndex = 7
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(278, 98)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(15)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(224, 26)
        Me.TextBox3.TabIndex = 6
        '
        'tx_pannellotarga_kmtotali
        '
        Me.tx_pannellotarga_kmtotali.AutoSize = True
        Me.tx_pannellotarga_kmtotali.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.tx_pannellotarga_kmtotali.Location = New System.Drawing.Point(275, 76)
        Me.tx_pannellotarga_kmtotali.Name = "tx_pannellotarga_kmtotali"
        Me.tx_pannellotarga_kmtotali.Size = New System.Drawing.Size(65, 17)
        Me.tx_pannellotarga_kmtotali.TabIndex = 5
        Me.tx_pannellotarga_kmtotali.Text = "Km totali"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label8.Location = New System.Drawing.Point(275, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 17)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Targa"
        '
        'tx_pannelloticket_datiimmatricolazione
        '
        Me.tx_pannelloticket_datiimmatricolazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_pannelloticket_datiimmatricolazione.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pannelloticket_datiimmatricolazione.Location = New System.Drawing.Point(16, 98)
        Me.tx_pannelloticket_datiimmatricolazione.Margin = New System.Windows.Forms.Padding(15)
        Me.tx_pannelloticket_datiimmatricolazione.Name = "tx_pannelloticket_datiimmatricolazione"
        Me.tx_pannelloticket_datiimmatricolazione.Size = New System.Drawing.Size(224, 26)
        Me.tx_pannelloticket_datiimmatricolazione.TabIndex = 3
        '
        'lb_pannelloticket_titolo_dataimmatricolazione
        '
        Me.lb_pannelloticket_titolo_dataimmatricolazione.AutoSize = True
        Me.lb_pannelloticket_titolo_dataimmatricolazione.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.lb_pannelloticket_titolo_dataimmatricolazione.Location = New System.Drawing.Point(13, 76)
        Me.lb_pannelloticket_titolo_dataimmatricolazione.Name = "lb_pannelloticket_titolo_dataimmatricolazione"
        Me.lb_pannelloticket_titolo_dataimmatricolazione.Size = New System.Drawing.Size(149, 17)
        Me.lb_pannelloticket_titolo_dataimmatricolazione.TabIndex = 2
        Me.lb_pannelloticket_titolo_dataimmatricolazione.Text = "Dati immatricolazione"
        '
        'lb_pannelloticket_titolo_telaio
        '
        Me.lb_pannelloticket_titolo_telaio.AutoSize = True
        Me.lb_pannelloticket_titolo_telaio.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.lb_pannelloticket_titolo_telaio.Location = New System.Drawing.Point(13, 21)
        Me.lb_pannelloticket_titolo_telaio.Name = "lb_pannelloticket_titolo_telaio"
        Me.lb_pannelloticket_titolo_telaio.Size = New System.Drawing.Size(45, 17)
        Me.lb_pannelloticket_titolo_telaio.TabIndex = 1
        Me.lb_pannelloticket_titolo_telaio.Text = "Telaio"
        '
        'tx_pannelloticket_telaio
        '
        Me.tx_pannelloticket_telaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_pannelloticket_telaio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pannelloticket_telaio.Location = New System.Drawing.Point(16, 40)
        Me.tx_pannelloticket_telaio.Margin = New System.Windows.Forms.Padding(15)
        Me.tx_pannelloticket_telaio.Name = "tx_pannelloticket_telaio"
        Me.tx_pannelloticket_telaio.Size = New System.Drawing.Size(224, 26)
        Me.tx_pannelloticket_telaio.TabIndex = 0
        '
        'pn_home_strumento
        '
        Me.pn_home_strumento.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_home_strumento.BackColor = System.Drawing.Color.White
        Me.pn_home_strumento.Controls.Add(Me.pn_pagina_infoecu)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_errori)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_attuatori)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_tarature)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_configurazioni)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_simula)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_vales)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_parametri)
        Me.pn_home_strumento.Controls.Add(Me.pn_titolo_selezione)
        Me.pn_home_strumento.Controls.Add(Me.pn_boxidentificativi)
        Me.pn_home_strumento.Controls.Add(Me.pn_pagine_pulsanti)
        Me.pn_home_strumento.Location = New System.Drawing.Point(0, 0)
        Me.pn_home_strumento.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_home_strumento.Name = "pn_home_strumento"
        Me.pn_home_strumento.Size = New System.Drawing.Size(900, 479)
        Me.pn_home_strumento.TabIndex = 5
        Me.pn_home_strumento.Visible = False
        '
        'pn_pagina_infoecu
        '
        Me.pn_pagina_infoecu.Controls.Add(Me.lb_identificazione_impianto)
        Me.pn_pagina_infoecu.Controls.Add(Me.gv_listainfoecu)
        Me.pn_pagina_infoecu.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagina_infoecu.Name = "pn_pagina_infoecu"
        Me.pn_pagina_infoecu.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagina_infoecu.TabIndex = 4
        '
        'lb_identificazione_impianto
        '
        Me.lb_identificazione_impianto.AutoSize = True
        Me.lb_identificazione_impianto.BackColor = System.Drawing.Color.White
        Me.lb_identificazione_impianto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb_identificazione_impianto.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_identificazione_impianto.ForeColor = System.Drawing.Color.Black
        Me.lb_identificazione_impianto.Location = New System.Drawing.Point(18, 354)
        Me.lb_identificazione_impianto.Name = "lb_identificazione_impianto"
        Me.lb_identificazione_impianto.Size = New System.Drawing.Size(45, 19)
        Me.lb_identificazione_impianto.TabIndex = 4
        Me.lb_identificazione_impianto.Text = "aaaa"
        Me.lb_identificazione_impianto.Visible = False
        '
        'gv_listainfoecu
        '
        Me.gv_listainfoecu.AllowUserToAddRows = False
        Me.gv_listainfoecu.AllowUserToDeleteRows = False
        Me.gv_listainfoecu.AllowUserToOrderColumns = True
        Me.gv_listainfoecu.AllowUserToResizeColumns = False
        Me.gv_listainfoecu.AllowUserToResizeRows = False
        Me.gv_listainfoecu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_listainfoecu.BackgroundColor = System.Drawing.Color.White
        Me.gv_listainfoecu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_listainfoecu.ColumnHeadersVisible = False
        Me.gv_listainfoecu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parametro, Me.Valore})
        Me.gv_listainfoecu.Location = New System.Drawing.Point(9, 4)
        Me.gv_listainfoecu.MultiSelect = False
        Me.gv_listainfoecu.Name = "gv_listainfoecu"
        Me.gv_listainfoecu.ReadOnly = True
        Me.gv_listainfoecu.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_listainfoecu.RowHeadersVisible = False
        Me.gv_listainfoecu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_listainfoecu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gv_listainfoecu.ShowCellErrors = False
        Me.gv_listainfoecu.ShowCellToolTips = False
        Me.gv_listainfoecu.ShowEditingIcon = False
        Me.gv_listainfoecu.ShowRowErrors = False
        Me.gv_listainfoecu.Size = New System.Drawing.Size(867, 375)
        Me.gv_listainfoecu.TabIndex = 3
        '
        'Parametro
        '
        Me.Parametro.DataPropertyName = "nome"
        Me.Parametro.HeaderText = "Parametro"
        Me.Parametro.Name = "Parametro"
        Me.Parametro.ReadOnly = True
        Me.Parametro.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Valore
        '
        Me.Valore.DataPropertyName = "Valore"
        Me.Valore.HeaderText = "Valore"
        Me.Valore.Name = "Valore"
        Me.Valore.ReadOnly = True
        '
        'pn_pagine_errori
        '
        Me.pn_pagine_errori.Controls.Add(Me.pn_pannelloerrori_pulsanti)
        Me.pn_pagine_errori.Controls.Add(Me.Panel3)
        Me.pn_pagine_errori.Controls.Add(Me.pn_paginaerrori_descrizioneprobelma)
        Me.pn_pagine_errori.Controls.Add(Me.gv_listaerrori)
        Me.pn_pagine_errori.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagine_errori.Name = "pn_pagine_errori"
        Me.pn_pagine_errori.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagine_errori.TabIndex = 6
        '
        'pn_pannelloerrori_pulsanti
        '
        Me.pn_pannelloerrori_pulsanti.Location = New System.Drawing.Point(600, 5)
        Me.pn_pannelloerrori_pulsanti.Name = "pn_pannelloerrori_pulsanti"
        Me.pn_pannelloerrori_pulsanti.Size = New System.Drawing.Size(277, 142)
        Me.pn_pannelloerrori_pulsanti.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.gv_paginaerrori_parametri)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(599, 149)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(280, 224)
        Me.Panel3.TabIndex = 5
        '
        'gv_paginaerrori_parametri
        '
        Me.gv_paginaerrori_parametri.AllowUserToAddRows = False
        Me.gv_paginaerrori_parametri.AllowUserToDeleteRows = False
        Me.gv_paginaerrori_parametri.AllowUserToOrderColumns = True
        Me.gv_paginaerrori_parametri.AllowUserToResizeColumns = False
        Me.gv_paginaerrori_parametri.AllowUserToResizeRows = False
        Me.gv_paginaerrori_parametri.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_paginaerrori_parametri.BackgroundColor = System.Drawing.Color.White
        Me.gv_paginaerrori_parametri.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gv_paginaerrori_parametri.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_paginaerrori_parametri.ColumnHeadersVisible = False
        Me.gv_paginaerrori_parametri.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Desrizione})
        Me.gv_paginaerrori_parametri.Location = New System.Drawing.Point(3, 42)
        Me.gv_paginaerrori_parametri.MultiSelect = False
        Me.gv_paginaerrori_parametri.Name = "gv_paginaerrori_parametri"
        Me.gv_paginaerrori_parametri.ReadOnly = True
        Me.gv_paginaerrori_parametri.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_paginaerrori_parametri.RowHeadersVisible = False
        Me.gv_paginaerrori_parametri.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_paginaerrori_parametri.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gv_paginaerrori_parametri.ShowCellErrors = False
        Me.gv_paginaerrori_parametri.ShowCellToolTips = False
        Me.gv_paginaerrori_parametri.ShowEditingIcon = False
        Me.gv_paginaerrori_parametri.ShowRowErrors = False
        Me.gv_paginaerrori_parametri.Size = New System.Drawing.Size(270, 175)
        Me.gv_paginaerrori_parametri.TabIndex = 4
        '
        'Desrizione
        '
        Me.Desrizione.HeaderText = "descrizione"
        Me.Desrizione.Name = "Desrizione"
        Me.Desrizione.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 37)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "PARAMETRI CONGELATI"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pn_paginaerrori_descrizioneprobelma
        '
        Me.pn_paginaerrori_descrizioneprobelma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_paginaerrori_descrizioneprobelma.Controls.Add(Me.WebBrowser_errori)
        Me.pn_paginaerrori_descrizioneprobelma.Controls.Add(Me.lb_paginaerrori_titolo_descrizione_dtc)
        Me.pn_paginaerrori_descrizioneprobelma.Location = New System.Drawing.Point(18, 149)
        Me.pn_paginaerrori_descrizioneprobelma.Name = "pn_paginaerrori_descrizioneprobelma"
        Me.pn_paginaerrori_descrizioneprobelma.Size = New System.Drawing.Size(575, 224)
        Me.pn_paginaerrori_descrizioneprobelma.TabIndex = 4
        '
        'WebBrowser_errori
        '
        Me.WebBrowser_errori.Location = New System.Drawing.Point(4, 44)
        Me.WebBrowser_errori.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_errori.Name = "WebBrowser_errori"
        Me.WebBrowser_errori.Size = New System.Drawing.Size(566, 175)
        Me.WebBrowser_errori.TabIndex = 1
        '
        'lb_paginaerrori_titolo_descrizione_dtc
        '
        Me.lb_paginaerrori_titolo_descrizione_dtc.BackColor = System.Drawing.Color.Gray
        Me.lb_paginaerrori_titolo_descrizione_dtc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_paginaerrori_titolo_descrizione_dtc.ForeColor = System.Drawing.Color.White
        Me.lb_paginaerrori_titolo_descrizione_dtc.Location = New System.Drawing.Point(3, 3)
        Me.lb_paginaerrori_titolo_descrizione_dtc.Name = "lb_paginaerrori_titolo_descrizione_dtc"
        Me.lb_paginaerrori_titolo_descrizione_dtc.Size = New System.Drawing.Size(567, 37)
        Me.lb_paginaerrori_titolo_descrizione_dtc.TabIndex = 0
        Me.lb_paginaerrori_titolo_descrizione_dtc.Text = "DESCRIZIONE DTC"
        Me.lb_paginaerrori_titolo_descrizione_dtc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gv_listaerrori
        '
        Me.gv_listaerrori.AllowUserToAddRows = False
        Me.gv_listaerrori.AllowUserToDeleteRows = False
        Me.gv_listaerrori.AllowUserToOrderColumns = True
        Me.gv_listaerrori.AllowUserToResizeColumns = False
        Me.gv_listaerrori.AllowUserToResizeRows = False
        Me.gv_listaerrori.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_listaerrori.BackgroundColor = System.Drawing.Color.White
        Me.gv_listaerrori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_listaerrori.ColumnHeadersVisible = False
        Me.gv_listaerrori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gv_liestaerrorilabelparametro, Me.DataGridViewTextBoxColumn6})
        Me.gv_listaerrori.Location = New System.Drawing.Point(15, 5)
        Me.gv_listaerrori.MultiSelect = False
        Me.gv_listaerrori.Name = "gv_listaerrori"
        Me.gv_listaerrori.ReadOnly = True
        Me.gv_listaerrori.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_listaerrori.RowHeadersVisible = False
        Me.gv_listaerrori.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_listaerrori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gv_listaerrori.ShowCellErrors = False
        Me.gv_listaerrori.ShowCellToolTips = False
        Me.gv_listaerrori.ShowEditingIcon = False
        Me.gv_listaerrori.ShowRowErrors = False
        Me.gv_listaerrori.Size = New System.Drawing.Size(578, 135)
        Me.gv_listaerrori.TabIndex = 3
        '
        'gv_liestaerrorilabelparametro
        '
        Me.gv_liestaerrorilabelparametro.DataPropertyName = "id_errore"
        Me.gv_liestaerrorilabelparametro.FillWeight = 12.13636!
        Me.gv_liestaerrorilabelparametro.HeaderText = "Parametro"
        Me.gv_liestaerrorilabelparametro.Name = "gv_liestaerrorilabelparametro"
        Me.gv_liestaerrorilabelparametro.ReadOnly = True
        Me.gv_liestaerrorilabelparametro.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "descrizione"
        Me.DataGridViewTextBoxColumn6.FillWeight = 226.95!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Unità"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'pn_pagine_attuatori
        '
        Me.pn_pagine_attuatori.Controls.Add(Me.gv_paginaattuatori_pulsanti)
        Me.pn_pagine_attuatori.Controls.Add(Me.Panel20)
        Me.pn_pagine_attuatori.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagine_attuatori.Name = "pn_pagine_attuatori"
        Me.pn_pagine_attuatori.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagine_attuatori.TabIndex = 15
        '
        'gv_paginaattuatori_pulsanti
        '
        Me.gv_paginaattuatori_pulsanti.AllowUserToAddRows = False
        Me.gv_paginaattuatori_pulsanti.AllowUserToDeleteRows = False
        Me.gv_paginaattuatori_pulsanti.AllowUserToResizeColumns = False
        Me.gv_paginaattuatori_pulsanti.AllowUserToResizeRows = False
        Me.gv_paginaattuatori_pulsanti.BackgroundColor = System.Drawing.Color.White
        Me.gv_paginaattuatori_pulsanti.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_paginaattuatori_pulsanti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.gv_paginaattuatori_pulsanti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gv_paginaattuatori_pulsanti.ColumnHeadersVisible = False
        Me.gv_paginaattuatori_pulsanti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumn8, Me.DataGridViewTextBoxColumn5, Me.DataGridViewButtonColumn9, Me.DataGridViewButtonColumn10})
        Me.gv_paginaattuatori_pulsanti.Location = New System.Drawing.Point(20, 9)
        Me.gv_paginaattuatori_pulsanti.Margin = New System.Windows.Forms.Padding(30)
        Me.gv_paginaattuatori_pulsanti.MultiSelect = False
        Me.gv_paginaattuatori_pulsanti.Name = "gv_paginaattuatori_pulsanti"
        Me.gv_paginaattuatori_pulsanti.ReadOnly = True
        Me.gv_paginaattuatori_pulsanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gv_paginaattuatori_pulsanti.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_paginaattuatori_pulsanti.RowHeadersVisible = False
        Me.gv_paginaattuatori_pulsanti.RowHeadersWidth = 150
        Me.gv_paginaattuatori_pulsanti.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_paginaattuatori_pulsanti.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gv_paginaattuatori_pulsanti.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_paginaattuatori_pulsanti.RowTemplate.Height = 60
        Me.gv_paginaattuatori_pulsanti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_paginaattuatori_pulsanti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gv_paginaattuatori_pulsanti.ShowCellErrors = False
        Me.gv_paginaattuatori_pulsanti.ShowCellToolTips = False
        Me.gv_paginaattuatori_pulsanti.ShowEditingIcon = False
        Me.gv_paginaattuatori_pulsanti.ShowRowErrors = False
        Me.gv_paginaattuatori_pulsanti.Size = New System.Drawing.Size(492, 362)
        Me.gv_paginaattuatori_pulsanti.TabIndex = 4
        '
        'DataGridViewButtonColumn8
        '
        Me.DataGridViewButtonColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewButtonColumn8.DataPropertyName = "nome"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(20)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn8.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewButtonColumn8.FillWeight = 120.0!
        Me.DataGridViewButtonColumn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn8.HeaderText = "Pulsante"
        Me.DataGridViewButtonColumn8.Name = "DataGridViewButtonColumn8"
        Me.DataGridViewButtonColumn8.ReadOnly = True
        Me.DataGridViewButtonColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewButtonColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Transparent
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn5.HeaderText = "valore_funzione"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewButtonColumn9
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial Narrow", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.NullValue = "+"
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridViewButtonColumn9.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewButtonColumn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn9.HeaderText = "Column1"
        Me.DataGridViewButtonColumn9.Name = "DataGridViewButtonColumn9"
        Me.DataGridViewButtonColumn9.ReadOnly = True
        Me.DataGridViewButtonColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonColumn9.Text = "+"
        '
        'DataGridViewButtonColumn10
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.NullValue = "-"
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.DataGridViewButtonColumn10.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewButtonColumn10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn10.HeaderText = "Column1"
        Me.DataGridViewButtonColumn10.Name = "DataGridViewButtonColumn10"
        Me.DataGridViewButtonColumn10.ReadOnly = True
        Me.DataGridViewButtonColumn10.Text = "-"
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel20.Location = New System.Drawing.Point(518, 9)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(367, 362)
        Me.Panel20.TabIndex = 5
        '
        'pn_pagine_tarature
        '
        Me.pn_pagine_tarature.Controls.Add(Me.DataGridView1)
        Me.pn_pagine_tarature.Controls.Add(Me.Panel6)
        Me.pn_pagine_tarature.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagine_tarature.Name = "pn_pagine_tarature"
        Me.pn_pagine_tarature.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagine_tarature.TabIndex = 7
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewButtonColumn2, Me.DataGridViewButtonColumn3})
        Me.DataGridView1.Location = New System.Drawing.Point(20, 5)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 150
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.DataGridView1.RowTemplate.Height = 60
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.ShowCellErrors = False
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.ShowRowErrors = False
        Me.DataGridView1.Size = New System.Drawing.Size(446, 363)
        Me.DataGridView1.TabIndex = 5
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewButtonColumn1.DataPropertyName = "nome"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial Narrow", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(50)
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewButtonColumn1.FillWeight = 120.0!
        Me.DataGridViewButtonColumn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn1.HeaderText = "Pulsante"
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.ReadOnly = True
        Me.DataGridViewButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonColumn1.Width = 5
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn1.HeaderText = "valore_funzione"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewButtonColumn2
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial Narrow", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.NullValue = "+"
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridViewButtonColumn2.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewButtonColumn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn2.HeaderText = "Column1"
        Me.DataGridViewButtonColumn2.Name = "DataGridViewButtonColumn2"
        Me.DataGridViewButtonColumn2.ReadOnly = True
        Me.DataGridViewButtonColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonColumn2.Text = "+"
        '
        'DataGridViewButtonColumn3
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.NullValue = "-"
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.DataGridViewButtonColumn3.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewButtonColumn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn3.HeaderText = "Column1"
        Me.DataGridViewButtonColumn3.Name = "DataGridViewButtonColumn3"
        Me.DataGridViewButtonColumn3.ReadOnly = True
        Me.DataGridViewButtonColumn3.Text = "-"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Location = New System.Drawing.Point(526, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(368, 381)
        Me.Panel6.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(360, 37)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "PARAMETRI CONGELATI"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pn_pagine_configurazioni
        '
        Me.pn_pagine_configurazioni.Controls.Add(Me.gv_paginaconfigurazioni_pulsanti)
        Me.pn_pagine_configurazioni.Controls.Add(Me.Panel19)
        Me.pn_pagine_configurazioni.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagine_configurazioni.Name = "pn_pagine_configurazioni"
        Me.pn_pagine_configurazioni.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagine_configurazioni.TabIndex = 14
        '
        'gv_paginaconfigurazioni_pulsanti
        '
        Me.gv_paginaconfigurazioni_pulsanti.AllowUserToAddRows = False
        Me.gv_paginaconfigurazioni_pulsanti.AllowUserToDeleteRows = False
        Me.gv_paginaconfigurazioni_pulsanti.AllowUserToResizeColumns = False
        Me.gv_paginaconfigurazioni_pulsanti.AllowUserToResizeRows = False
        Me.gv_paginaconfigurazioni_pulsanti.BackgroundColor = System.Drawing.Color.White
        Me.gv_paginaconfigurazioni_pulsanti.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_paginaconfigurazioni_pulsanti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.gv_paginaconfigurazioni_pulsanti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gv_paginaconfigurazioni_pulsanti.ColumnHeadersVisible = False
        Me.gv_paginaconfigurazioni_pulsanti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumn4, Me.DataGridViewTextBoxColumn4, Me.DataGridViewButtonColumn6, Me.DataGridViewButtonColumn7})
        Me.gv_paginaconfigurazioni_pulsanti.Location = New System.Drawing.Point(20, 9)
        Me.gv_paginaconfigurazioni_pulsanti.Margin = New System.Windows.Forms.Padding(30)
        Me.gv_paginaconfigurazioni_pulsanti.MultiSelect = False
        Me.gv_paginaconfigurazioni_pulsanti.Name = "gv_paginaconfigurazioni_pulsanti"
        Me.gv_paginaconfigurazioni_pulsanti.ReadOnly = True
        Me.gv_paginaconfigurazioni_pulsanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gv_paginaconfigurazioni_pulsanti.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_paginaconfigurazioni_pulsanti.RowHeadersVisible = False
        Me.gv_paginaconfigurazioni_pulsanti.RowHeadersWidth = 150
        Me.gv_paginaconfigurazioni_pulsanti.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_paginaconfigurazioni_pulsanti.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.gv_paginaconfigurazioni_pulsanti.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_paginaconfigurazioni_pulsanti.RowTemplate.Height = 60
        Me.gv_paginaconfigurazioni_pulsanti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_paginaconfigurazioni_pulsanti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gv_paginaconfigurazioni_pulsanti.ShowCellErrors = False
        Me.gv_paginaconfigurazioni_pulsanti.ShowCellToolTips = False
        Me.gv_paginaconfigurazioni_pulsanti.ShowEditingIcon = False
        Me.gv_paginaconfigurazioni_pulsanti.ShowRowErrors = False
        Me.gv_paginaconfigurazioni_pulsanti.Size = New System.Drawing.Size(492, 362)
        Me.gv_paginaconfigurazioni_pulsanti.TabIndex = 4
        '
        'DataGridViewButtonColumn4
        '
        Me.DataGridViewButtonColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewButtonColumn4.DataPropertyName = "nome"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(20)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn4.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewButtonColumn4.FillWeight = 150.0!
        Me.DataGridViewButtonColumn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn4.HeaderText = "Pulsante"
        Me.DataGridViewButtonColumn4.Name = "DataGridViewButtonColumn4"
        Me.DataGridViewButtonColumn4.ReadOnly = True
        Me.DataGridViewButtonColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewButtonColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Transparent
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.HeaderText = "valore_funzione"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewButtonColumn6
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial Narrow", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.NullValue = "+"
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridViewButtonColumn6.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewButtonColumn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn6.HeaderText = "Column1"
        Me.DataGridViewButtonColumn6.Name = "DataGridViewButtonColumn6"
        Me.DataGridViewButtonColumn6.ReadOnly = True
        Me.DataGridViewButtonColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonColumn6.Text = "+"
        '
        'DataGridViewButtonColumn7
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.NullValue = "-"
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.DataGridViewButtonColumn7.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewButtonColumn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn7.HeaderText = "Column1"
        Me.DataGridViewButtonColumn7.Name = "DataGridViewButtonColumn7"
        Me.DataGridViewButtonColumn7.ReadOnly = True
        Me.DataGridViewButtonColumn7.Text = "-"
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel19.Location = New System.Drawing.Point(518, 9)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(367, 362)
        Me.Panel19.TabIndex = 5
        '
        'pn_pagine_simula
        '
        Me.pn_pagine_simula.Controls.Add(Me.gv_paginasimulazioni_pulsanti)
        Me.pn_pagine_simula.Controls.Add(Me.pn_pannellosimula_messaggi)
        Me.pn_pagine_simula.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagine_simula.Name = "pn_pagine_simula"
        Me.pn_pagine_simula.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagine_simula.TabIndex = 8
        '
        'gv_paginasimulazioni_pulsanti
        '
        Me.gv_paginasimulazioni_pulsanti.AllowUserToAddRows = False
        Me.gv_paginasimulazioni_pulsanti.AllowUserToDeleteRows = False
        Me.gv_paginasimulazioni_pulsanti.AllowUserToResizeColumns = False
        Me.gv_paginasimulazioni_pulsanti.AllowUserToResizeRows = False
        Me.gv_paginasimulazioni_pulsanti.BackgroundColor = System.Drawing.Color.White
        Me.gv_paginasimulazioni_pulsanti.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_paginasimulazioni_pulsanti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gv_paginasimulazioni_pulsanti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gv_paginasimulazioni_pulsanti.ColumnHeadersVisible = False
        Me.gv_paginasimulazioni_pulsanti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumn5, Me.valore_funzione, Me.addfunzione, Me.removefunzione})
        Me.gv_paginasimulazioni_pulsanti.Location = New System.Drawing.Point(20, 9)
        Me.gv_paginasimulazioni_pulsanti.Margin = New System.Windows.Forms.Padding(30)
        Me.gv_paginasimulazioni_pulsanti.MultiSelect = False
        Me.gv_paginasimulazioni_pulsanti.Name = "gv_paginasimulazioni_pulsanti"
        Me.gv_paginasimulazioni_pulsanti.ReadOnly = True
        Me.gv_paginasimulazioni_pulsanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gv_paginasimulazioni_pulsanti.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_paginasimulazioni_pulsanti.RowHeadersVisible = False
        Me.gv_paginasimulazioni_pulsanti.RowHeadersWidth = 150
        Me.gv_paginasimulazioni_pulsanti.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_paginasimulazioni_pulsanti.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gv_paginasimulazioni_pulsanti.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(10)
        Me.gv_paginasimulazioni_pulsanti.RowTemplate.Height = 60
        Me.gv_paginasimulazioni_pulsanti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_paginasimulazioni_pulsanti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gv_paginasimulazioni_pulsanti.ShowCellErrors = False
        Me.gv_paginasimulazioni_pulsanti.ShowCellToolTips = False
        Me.gv_paginasimulazioni_pulsanti.ShowEditingIcon = False
        Me.gv_paginasimulazioni_pulsanti.ShowRowErrors = False
        Me.gv_paginasimulazioni_pulsanti.Size = New System.Drawing.Size(492, 362)
        Me.gv_paginasimulazioni_pulsanti.TabIndex = 4
        '
        'DataGridViewButtonColumn5
        '
        Me.DataGridViewButtonColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewButtonColumn5.DataPropertyName = "nome"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(20)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn5.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewButtonColumn5.FillWeight = 120.0!
        Me.DataGridViewButtonColumn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewButtonColumn5.HeaderText = "Pulsante"
        Me.DataGridViewButtonColumn5.Name = "DataGridViewButtonColumn5"
        Me.DataGridViewButtonColumn5.ReadOnly = True
        Me.DataGridViewButtonColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewButtonColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'valore_funzione
        '
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Transparent
        Me.valore_funzione.DefaultCellStyle = DataGridViewCellStyle17
        Me.valore_funzione.HeaderText = "valore_funzione"
        Me.valore_funzione.Name = "valore_funzione"
        Me.valore_funzione.ReadOnly = True
        '
        'addfunzione
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial Narrow", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.NullValue = "+"
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.White
        Me.addfunzione.DefaultCellStyle = DataGridViewCellStyle20
        Me.addfunzione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.addfunzione.HeaderText = "Column1"
        Me.addfunzione.Name = "addfunzione"
        Me.addfunzione.ReadOnly = True
        Me.addfunzione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.addfunzione.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.addfunzione.Text = "+"
        '
        'removefunzione
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.NullValue = "-"
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.removefunzione.DefaultCellStyle = DataGridViewCellStyle21
        Me.removefunzione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.removefunzione.HeaderText = "Column1"
        Me.removefunzione.Name = "removefunzione"
        Me.removefunzione.ReadOnly = True
        Me.removefunzione.Text = "-"
        '
        'pn_pannellosimula_messaggi
        '
        Me.pn_pannellosimula_messaggi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannellosimula_messaggi.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pn_pannellosimula_messaggi.Location = New System.Drawing.Point(518, 9)
        Me.pn_pannellosimula_messaggi.Name = "pn_pannellosimula_messaggi"
        Me.pn_pannellosimula_messaggi.Size = New System.Drawing.Size(367, 362)
        Me.pn_pannellosimula_messaggi.TabIndex = 5
        '
        'pn_pagine_vales
        '
        Me.pn_pagine_vales.Controls.Add(Me.pn_pulsanti_vales)
        Me.pn_pagine_vales.Controls.Add(Me.Panel18)
        Me.pn_pagine_vales.Controls.Add(Me.gv_vales)
        Me.pn_pagine_vales.Location = New System.Drawing.Point(3, 70)
        Me.pn_pagine_vales.Name = "pn_pagine_vales"
        Me.pn_pagine_vales.Size = New System.Drawing.Size(894, 375)
        Me.pn_pagine_vales.TabIndex = 9
        '
        'pn_pulsanti_vales
        '
        Me.pn_pulsanti_vales.Location = New System.Drawing.Point(17, 255)
        Me.pn_pulsanti_vales.Name = "pn_pulsanti_vales"
        Me.pn_pulsanti_vales.Size = New System.Drawing.Size(867, 125)
        Me.pn_pulsanti_vales.TabIndex = 5
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.lb_valorecoppia)
        Me.Panel18.Controls.Add(Me.lb_coppia)
        Me.Panel18.Controls.Add(Me.pn_freccia)
        Me.Panel18.Controls.Add(Me.PictureBox1)
        Me.Panel18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel18.Location = New System.Drawing.Point(17, 4)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(868, 245)
        Me.Panel18.TabIndex = 4
        '
        'lb_valorecoppia
        '
        Me.lb_valorecoppia.AutoSize = True
        Me.lb_valorecoppia.Font = New System.Drawing.Font("Microsoft Sans Serif", 50.0!, System.Drawing.FontStyle.Bold)
        Me.lb_valorecoppia.ForeColor = System.Drawing.Color.Black
        Me.lb_valorecoppia.Location = New System.Drawing.Point(388, 158)
        Me.lb_valorecoppia.Name = "lb_valorecoppia"
        Me.lb_valorecoppia.Size = New System.Drawing.Size(167, 76)
        Me.lb_valorecoppia.TabIndex = 59
        Me.lb_valorecoppia.Text = "0,00"
        Me.lb_valorecoppia.Visible = False
        '
        'lb_coppia
        '
        Me.lb_coppia.AutoSize = True
        Me.lb_coppia.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_coppia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.lb_coppia.Location = New System.Drawing.Point(281, 187)
        Me.lb_coppia.Name = "lb_coppia"
        Me.lb_coppia.Size = New System.Drawing.Size(106, 31)
        Me.lb_coppia.TabIndex = 58
        Me.lb_coppia.Text = "Coppia"
        Me.lb_coppia.Visible = False
        '
        'pn_freccia
        '
        Me.pn_freccia.Controls.Add(Me.PictureBox4)
        Me.pn_freccia.Controls.Add(Me.lb_valorefrecciaposizione)
        Me.pn_freccia.Location = New System.Drawing.Point(401, 4)
        Me.pn_freccia.Name = "pn_freccia"
        Me.pn_freccia.Size = New System.Drawing.Size(132, 92)
        Me.pn_freccia.TabIndex = 1
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(6, 22)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(46, 67)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'lb_valorefrecciaposizione
        '
        Me.lb_valorefrecciaposizione.AutoSize = True
        Me.lb_valorefrecciaposizione.Location = New System.Drawing.Point(3, 3)
        Me.lb_valorefrecciaposizione.Name = "lb_valorefrecciaposizione"
        Me.lb_valorefrecciaposizione.Size = New System.Drawing.Size(53, 16)
        Me.lb_valorefrecciaposizione.TabIndex = 0
        Me.lb_valorefrecciaposizione.Text = "Label22"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 102)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(833, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'gv_vales
        '
        Me.gv_vales.AllowUserToAddRows = False
        Me.gv_vales.AllowUserToDeleteRows = False
        Me.gv_vales.AllowUserToOrderColumns = True
        Me.gv_vales.AllowUserToResizeColumns = False
        Me.gv_vales.AllowUserToResizeRows = False
        Me.gv_vales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_vales.BackgroundColor = System.Drawing.Color.White
        Me.gv_vales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gv_vales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_vales.ColumnHeadersVisible = False
        Me.gv_vales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn13})
        Me.gv_vales.Location = New System.Drawing.Point(15, 5)
        Me.gv_vales.MultiSelect = False
        Me.gv_vales.Name = "gv_vales"
        Me.gv_vales.ReadOnly = True
        Me.gv_vales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_vales.RowHeadersVisible = False
        Me.gv_vales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_vales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gv_vales.ShowCellErrors = False
        Me.gv_vales.ShowCellToolTips = False
        Me.gv_vales.ShowEditingIcon = False
        Me.gv_vales.ShowRowErrors = False
        Me.gv_vales.Size = New System.Drawing.Size(867, 381)
        Me.gv_vales.TabIndex = 3
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Parametro"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Parametro"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Valore"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Valore"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Unita"
    End Sub

End Class
