Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.bt_pannelloutente_servizi.Text = "Servizi"
        Me.bt_pannelloutente_servizi.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_coupon
        '
        Me.bt_pannelloutente_coupon.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_coupon.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_coupon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_coupon.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_coupon.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_coupon.Location = New System.Drawing.Point(3, 150)
        Me.bt_pannelloutente_coupon.Name = "bt_pannelloutente_coupon"
        Me.bt_pannelloutente_coupon.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_coupon.TabIndex = 14
        Me.bt_pannelloutente_coupon.Text = "Coupon"
        Me.bt_pannelloutente_coupon.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_fatture
        '
        Me.bt_pannelloutente_fatture.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_fatture.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_fatture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_fatture.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_fatture.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_fatture.Location = New System.Drawing.Point(3, 116)
        Me.bt_pannelloutente_fatture.Name = "bt_pannelloutente_fatture"
        Me.bt_pannelloutente_fatture.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_fatture.TabIndex = 13
        Me.bt_pannelloutente_fatture.Text = "Fatture"
        Me.bt_pannelloutente_fatture.UseVisualStyleBackColor = False
        '
        'bt_pannelloutente_datianagrafici
        '
        Me.bt_pannelloutente_datianagrafici.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_pannelloutente_datianagrafici.FlatAppearance.BorderSize = 0
        Me.bt_pannelloutente_datianagrafici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_pannelloutente_datianagrafici.Font = New System.Drawing.Font("Arial Narrow", 11.0!)
        Me.bt_pannelloutente_datianagrafici.ForeColor = System.Drawing.Color.Black
        Me.bt_pannelloutente_datianagrafici.Location = New System.Drawing.Point(3, 48)
        Me.bt_pannelloutente_datianagrafici.Name = "bt_pannelloutente_datianagrafici"
        Me.bt_pannelloutente_datianagrafici.Size = New System.Drawing.Size(111, 31)
        Me.bt_pannelloutente_datianagrafici.TabIndex = 11
        Me.bt_pannelloutente_datianagrafici.Text = "Dati anagrafici"
        Me.bt_pannelloutente_datianagrafici.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(24, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 25)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "menù"
        '
        'pn_selezione_strumento
        '
        Me.pn_selezione_strumento.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_selezione_strumento.BackColor = System.Drawing.Color.White
        Me.pn_selezione_strumento.Controls.Add(Me.pn_pulsanti_selezionastrumento)
        Me.pn_selezione_strumento.Controls.Add(Me.lb_titolo_selezionastrumento)
        Me.pn_selezione_strumento.Location = New System.Drawing.Point(0, 0)
        Me.pn_selezione_strumento.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_selezione_strumento.Name = "pn_selezione_strumento"
        Me.pn_selezione_strumento.Size = New System.Drawing.Size(900, 479)
        Me.pn_selezione_strumento.TabIndex = 3
        Me.pn_selezione_strumento.Visible = False
        '
        'pn_pulsanti_selezionastrumento
        '
        Me.pn_pulsanti_selezionastrumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pn_pulsanti_selezionastrumento.Location = New System.Drawing.Point(16, 79)
        Me.pn_pulsanti_selezionastrumento.Name = "pn_pulsanti_selezionastrumento"
        Me.pn_pulsanti_selezionastrumento.Padding = New System.Windows.Forms.Padding(30)
        Me.pn_pulsanti_selezionastrumento.Size = New System.Drawing.Size(869, 392)
        Me.pn_pulsanti_selezionastrumento.TabIndex = 1
        '
        'lb_titolo_selezionastrumento
        '
        Me.lb_titolo_selezionastrumento.AutoSize = True
        Me.lb_titolo_selezionastrumento.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titolo_selezionastrumento.Location = New System.Drawing.Point(6, 35)
        Me.lb_titolo_selezionastrumento.Name = "lb_titolo_selezionastrumento"
        Me.lb_titolo_selezionastrumento.Size = New System.Drawing.Size(262, 32)
        Me.lb_titolo_selezionastrumento.TabIndex = 0
        Me.lb_titolo_selezionastrumento.Text = "Seleziona strumento"
        '
        'pn_prodotti
        '
        Me.pn_prodotti.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_prodotti.BackColor = System.Drawing.Color.White
        Me.pn_prodotti.Controls.Add(Me.Panel9)
        Me.pn_prodotti.Controls.Add(Me.Label1)
        Me.pn_prodotti.Location = New System.Drawing.Point(0, 0)
        Me.pn_prodotti.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_prodotti.Name = "pn_prodotti"
        Me.pn_prodotti.Size = New System.Drawing.Size(900, 479)
        Me.pn_prodotti.TabIndex = 9
        Me.pn_prodotti.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel9.Controls.Add(Me.Button33)
        Me.Panel9.Controls.Add(Me.Button34)
        Me.Panel9.Controls.Add(Me.Button35)
        Me.Panel9.Controls.Add(Me.Button36)
        Me.Panel9.Location = New System.Drawing.Point(17, 82)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(871, 379)
        Me.Panel9.TabIndex = 1
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button33.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.White
        Me.Button33.Location = New System.Drawing.Point(21, 302)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(141, 38)
        Me.Button33.TabIndex = 3
        Me.Button33.Text = "PRODOTTI"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button34.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.White
        Me.Button34.Location = New System.Drawing.Point(21, 214)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(141, 38)
        Me.Button34.TabIndex = 2
        Me.Button34.Text = "UTILITY"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button35.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.ForeColor = System.Drawing.Color.White
        Me.Button35.Location = New System.Drawing.Point(21, 119)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(141, 38)
        Me.Button35.TabIndex = 1
        Me.Button35.Text = "ASSISTENZA"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button36.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button36.FlatAppearance.BorderSize = 0
        Me.Button36.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Button36.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.ForeColor = System.Drawing.Color.White
        Me.Button36.Location = New System.Drawing.Point(21, 35)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(141, 38)
        Me.Button36.TabIndex = 0
        Me.Button36.Text = "STRUMENTI"
        Me.Button36.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Prodotti"
        '
        'pn_backgroun_pulsanti_servizi
        '
        Me.pn_backgroun_pulsanti_servizi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pn_backgroun_pulsanti_servizi.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.pn_backgroun_pulsanti_servizi.Controls.Add(Me.Button8)
        Me.pn_backgroun_pulsanti_servizi.Controls.Add(Me.Button7)
        Me.pn_backgroun_pulsanti_servizi.Controls.Add(Me.Button6)
        Me.pn_backgroun_pulsanti_servizi.Controls.Add(Me.bt_strumenti)
        Me.pn_backgroun_pulsanti_servizi.Location = New System.Drawing.Point(0, 0)
        Me.pn_backgroun_pulsanti_servizi.Name = "pn_backgroun_pulsanti_servizi"
        Me.pn_backgroun_pulsanti_servizi.Size = New System.Drawing.Size(871, 379)
        Me.pn_backgroun_pulsanti_servizi.TabIndex = 1
        Me.pn_backgroun_pulsanti_servizi.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(21, 302)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(141, 38)
        Me.Button8.TabIndex = 3
        Me.Button8.Text = "PRODOTTI"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(21, 214)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(141, 38)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "UTILITY"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(21, 119)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(141, 38)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "ASSISTENZA"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'bt_strumenti
        '
        Me.bt_strumenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_strumenti.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_strumenti.FlatAppearance.BorderSize = 0
        Me.bt_strumenti.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.bt_strumenti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.bt_strumenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_strumenti.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_strumenti.ForeColor = System.Drawing.Color.White
        Me.bt_strumenti.Location = New System.Drawing.Point(21, 35)
        Me.bt_strumenti.Name = "bt_strumenti"
        Me.bt_strumenti.Size = New System.Drawing.Size(141, 38)
        Me.bt_strumenti.TabIndex = 0
        Me.bt_strumenti.Text = "STRUMENTI"
        Me.bt_strumenti.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadBufferSize = 16000
        Me.SerialPort1.WriteBufferSize = 16000
        '
        'MainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main"
        Me.pn_pannelloutente_formazione.ResumeLayout(False)
        Me.pn_pannelloutente_formazione.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pn_master_footer.ResumeLayout(False)
        Me.pn_master_top.ResumeLayout(False)
        Me.pn_master_top.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_container.ResumeLayout(False)
        Me.pn_ticket.ResumeLayout(False)
        Me.pn_ticket.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        CType(Me.gv_pannellotciket_elencofile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.gv_pannelloticket_errori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.pn_home_strumento.ResumeLayout(False)
        Me.pn_pagina_infoecu.ResumeLayout(False)
        Me.pn_pagina_infoecu.PerformLayout()
        CType(Me.gv_listainfoecu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pagine_errori.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.gv_paginaerrori_parametri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_paginaerrori_descrizioneprobelma.ResumeLayout(False)
        CType(Me.gv_listaerrori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pagine_attuatori.ResumeLayout(False)
        CType(Me.gv_paginaattuatori_pulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pagine_tarature.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.pn_pagine_configurazioni.ResumeLayout(False)
        CType(Me.gv_paginaconfigurazioni_pulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pagine_simula.ResumeLayout(False)
        CType(Me.gv_paginasimulazioni_pulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pagine_vales.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.pn_freccia.ResumeLayout(False)
        Me.pn_freccia.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv_vales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pagine_parametri.ResumeLayout(False)
        CType(Me.gv_listaparametri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_titolo_selezione.ResumeLayout(False)
        Me.pn_titolo_selezione.PerformLayout()
        Me.pn_boxidentificativi.ResumeLayout(False)
        Me.pn_boxidentificativi.PerformLayout()
        Me.pn_seleziona_scheda.ResumeLayout(False)
        Me.pn_paginaselezioneschede_impianto.ResumeLayout(False)
        Me.pn_seleziona_auto.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.pn_connessioni_strumento.ResumeLayout(False)
        Me.pn_connessioni_strumento.PerformLayout()
        Me.pn_displayscheda.ResumeLayout(False)
        Me.pn_main.ResumeLayout(False)
        Me.pn_main.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.pn_assistenza.ResumeLayout(False)
        Me.pn_assistenza.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.pn_carrello.ResumeLayout(False)
        Me.pn_carrello_cart.ResumeLayout(False)
        Me.pn_carrello_cart.PerformLayout()
        CType(Me.gv_carrello_cart_listaprodotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_carrello_listaprodotti.ResumeLayout(False)
        CType(Me.gv_carrellao_listaprodotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel26.ResumeLayout(False)
        Me.pn_loading.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pn_pannelloutente.ResumeLayout(False)
        Me.pn_pannelloutente_strumenti.ResumeLayout(False)
        Me.pn_pannelloutente_strumenti.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        CType(Me.gv_pannelloutente_strumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pannelloutente_servizi.ResumeLayout(False)
        Me.pn_pannelloutente_servizi.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        CType(Me.gv_pannelloutente_servizi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pannelloutente_coupon.ResumeLayout(False)
        Me.pn_pannelloutente_coupon.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        CType(Me.gv_pannelloutente_listacoupon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pannelloutente_fatture.ResumeLayout(False)
        Me.pn_pannelloutente_fatture.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        CType(Me.gv_pannelloutente_listafatture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_pannelloutente_cambiopw.ResumeLayout(False)
        Me.pn_pannelloutente_cambiopw.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.pn_pannelloutente_datianagrafici.ResumeLayout(False)
        Me.pn_pannelloutente_datianagrafici.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.pn_pannelloutente_assistenza.ResumeLayout(False)
        Me.pn_pannelloutente_assistenza.PerformLayout()
        Me.pn_pannelloutente_prodotti.ResumeLayout(False)
        Me.pn_pannelloutente_prodotti.PerformLayout()
        Me.pn_pannelloutente_download.ResumeLayout(False)
        Me.pn_pannelloutente_download.PerformLayout()
        Me.pn_pannelloutente_header.ResumeLayout(False)
        Me.pn_pannelloutente_header.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.pn_selezione_strumento.ResumeLayout(False)
        Me.pn_selezione_strumento.PerformLayout()
        Me.pn_prodotti.ResumeLayout(False)
        Me.pn_prodotti.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.pn_backgroun_pulsanti_servizi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
