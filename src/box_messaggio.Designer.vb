<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class box_messaggio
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(box_messaggio))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lb_titolo = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lb_messaggio = New System.Windows.Forms.Label()
        Me.bt_chiudi = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lb_titolo)
        Me.Panel1.Location = New System.Drawing.Point(0, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 67)
        Me.Panel1.TabIndex = 0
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
        Me.lb_titolo.Location = New System.Drawing.Point(193, 10)
        Me.lb_titolo.Name = "lb_titolo"
        Me.lb_titolo.Size = New System.Drawing.Size(76, 35)
        Me.lb_titolo.TabIndex = 0
        Me.lb_titolo.Text = "TDS"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Panel2.Location = New System.Drawing.Point(7, 66)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 5)
        Me.Panel2.TabIndex = 1
        '
        'lb_messaggio
        '
        Me.lb_messaggio.AutoSize = True
        Me.lb_messaggio.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_messaggio.Location = New System.Drawing.Point(12, 134)
        Me.lb_messaggio.MaximumSize = New System.Drawing.Size(400, 100)
        Me.lb_messaggio.Name = "lb_messaggio"
        Me.lb_messaggio.Size = New System.Drawing.Size(50, 20)
        Me.lb_messaggio.TabIndex = 2
        Me.lb_messaggio.Text = "Label3"
        '
        'bt_chiudi
        '
        Me.bt_chiudi.BackColor = System.Drawing.Color.DimGray
        Me.bt_chiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_chiudi.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.bt_chiudi.ForeColor = System.Drawing.Color.White
        Me.bt_chiudi.Location = New System.Drawing.Point(169, 202)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(85, 30)
        Me.bt_chiudi.TabIndex = 8
        Me.bt_chiudi.Text = "CHIUDI"
        Me.bt_chiudi.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 77)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(406, 42)
        Me.ProgressBar1.TabIndex = 9
        Me.ProgressBar1.Visible = False
        '
        'Timer1
        '
        '
        'box_messaggio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(427, 244)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.lb_messaggio)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "box_messaggio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Messaggio"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb_titolo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lb_messaggio As System.Windows.Forms.Label
    Friend WithEvents bt_chiudi As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
