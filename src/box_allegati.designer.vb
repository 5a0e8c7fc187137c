<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class box_allegati
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.bt_chiudi = New System.Windows.Forms.Button()
        Me.lb_messaggio = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lb_titolo = New System.Windows.Forms.Label()
        Me.lb_titolo_scheda = New System.Windows.Forms.Label()
        Me.gv_allegati = New System.Windows.Forms.DataGridView()
        Me.gv_allegati_campo_filenome = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.gv_allegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt_chiudi
        '
        Me.bt_chiudi.BackColor = System.Drawing.Color.DimGray
        Me.bt_chiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_chiudi.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.bt_chiudi.ForeColor = System.Drawing.Color.White
        Me.bt_chiudi.Location = New System.Drawing.Point(161, 291)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(85, 30)
        Me.bt_chiudi.TabIndex = 12
        Me.bt_chiudi.Text = "CHIUDI"
        Me.bt_chiudi.UseVisualStyleBackColor = False
        '
        'lb_messaggio
        '
        Me.lb_messaggio.AutoSize = True
        Me.lb_messaggio.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_messaggio.Location = New System.Drawing.Point(-61, 149)
        Me.lb_messaggio.MaximumSize = New System.Drawing.Size(400, 100)
        Me.lb_messaggio.Name = "lb_messaggio"
        Me.lb_messaggio.Size = New System.Drawing.Size(50, 20)
        Me.lb_messaggio.TabIndex = 11
        Me.lb_messaggio.Text = "Label3"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Panel2.Location = New System.Drawing.Point(10, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 5)
        Me.Panel2.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lb_titolo)
        Me.Panel1.Location = New System.Drawing.Point(4, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 67)
        Me.Panel1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(122, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 18)
        Me.Label2.TabIndex = 1
        '
        'lb_titolo
        '
        Me.lb_titolo.AutoSize = True
        Me.lb_titolo.BackColor = System.Drawing.Color.LightGray
        Me.lb_titolo.Font = New System.Drawing.Font("Arial", 22.0!)
        Me.lb_titolo.ForeColor = System.Drawing.Color.White
        Me.lb_titolo.Location = New System.Drawing.Point(166, 10)
        Me.lb_titolo.Name = "lb_titolo"
        Me.lb_titolo.Size = New System.Drawing.Size(76, 35)
        Me.lb_titolo.TabIndex = 0
        Me.lb_titolo.Text = "TDS"
        '
        'lb_titolo_scheda
        '
        Me.lb_titolo_scheda.AutoSize = True
        Me.lb_titolo_scheda.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_titolo_scheda.Location = New System.Drawing.Point(7, 78)
        Me.lb_titolo_scheda.Name = "lb_titolo_scheda"
        Me.lb_titolo_scheda.Size = New System.Drawing.Size(51, 17)
        Me.lb_titolo_scheda.TabIndex = 13
        Me.lb_titolo_scheda.Text = "Label1"
        '
        'gv_allegati
        '
        Me.gv_allegati.AllowUserToAddRows = False
        Me.gv_allegati.AllowUserToDeleteRows = False
        Me.gv_allegati.AllowUserToResizeColumns = False
        Me.gv_allegati.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.gv_allegati.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gv_allegati.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_allegati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gv_allegati.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_allegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_allegati.ColumnHeadersVisible = False
        Me.gv_allegati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gv_allegati_campo_filenome})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_allegati.DefaultCellStyle = DataGridViewCellStyle2
        Me.gv_allegati.Location = New System.Drawing.Point(15, 132)
        Me.gv_allegati.MultiSelect = False
        Me.gv_allegati.Name = "gv_allegati"
        Me.gv_allegati.ReadOnly = True
        Me.gv_allegati.RowHeadersVisible = False
        Me.gv_allegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gv_allegati.ShowCellErrors = False
        Me.gv_allegati.ShowCellToolTips = False
        Me.gv_allegati.ShowEditingIcon = False
        Me.gv_allegati.ShowRowErrors = False
        Me.gv_allegati.Size = New System.Drawing.Size(409, 150)
        Me.gv_allegati.TabIndex = 14
        '
        'gv_allegati_campo_filenome
        '
        Me.gv_allegati_campo_filenome.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_allegati_campo_filenome.DataPropertyName = "file_nomefile"
        Me.gv_allegati_campo_filenome.HeaderText = "File"
        Me.gv_allegati_campo_filenome.Name = "gv_allegati_campo_filenome"
        Me.gv_allegati_campo_filenome.ReadOnly = True
        '
        'box_allegati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(438, 333)
        Me.Controls.Add(Me.gv_allegati)
        Me.Controls.Add(Me.lb_titolo_scheda)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.lb_messaggio)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "box_allegati"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Allegati scheda"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gv_allegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt_chiudi As System.Windows.Forms.Button
    Friend WithEvents lb_messaggio As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb_titolo As System.Windows.Forms.Label
    Friend WithEvents lb_titolo_scheda As System.Windows.Forms.Label
    Friend WithEvents gv_allegati As System.Windows.Forms.DataGridView
    Friend WithEvents gv_allegati_campo_filenome As System.Windows.Forms.DataGridViewLinkColumn
End Class
