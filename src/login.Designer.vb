<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(login))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lb_login_id = New System.Windows.Forms.Label()
        Me.lb_login_pw = New System.Windows.Forms.Label()
        Me.tx_login_iduser = New System.Windows.Forms.TextBox()
        Me.tx_login_password = New System.Windows.Forms.TextBox()
        Me.ck_login_ricordalogin = New System.Windows.Forms.CheckBox()
        Me.bt_login_accedi = New System.Windows.Forms.Button()
        Me.bt_login_annulla = New System.Windows.Forms.Button()
        Me.lk_login_registrati = New System.Windows.Forms.LinkLabel()
        Me.lk_loing_richiedi_credenziali = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tx_login_recoveryemail = New System.Windows.Forms.TextBox()
        Me.bt_login_inviaricheistapassword = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tx_codicepromozione = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 67)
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
        Me.Label2.Size = New System.Drawing.Size(41, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "login"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Font = New System.Drawing.Font("Arial", 22.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(103, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TDS"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Panel2.Location = New System.Drawing.Point(7, 66)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(286, 5)
        Me.Panel2.TabIndex = 1
        '
        'lb_login_id
        '
        Me.lb_login_id.AutoSize = True
        Me.lb_login_id.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.lb_login_id.Location = New System.Drawing.Point(21, 119)
        Me.lb_login_id.Name = "lb_login_id"
        Me.lb_login_id.Size = New System.Drawing.Size(25, 22)
        Me.lb_login_id.TabIndex = 2
        Me.lb_login_id.Text = "id"
        '
        'lb_login_pw
        '
        Me.lb_login_pw.AutoSize = True
        Me.lb_login_pw.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.lb_login_pw.Location = New System.Drawing.Point(12, 163)
        Me.lb_login_pw.Name = "lb_login_pw"
        Me.lb_login_pw.Size = New System.Drawing.Size(34, 22)
        Me.lb_login_pw.TabIndex = 3
        Me.lb_login_pw.Text = "pw"
        '
        'tx_login_iduser
        '
        Me.tx_login_iduser.BackColor = System.Drawing.SystemColors.Window
        Me.tx_login_iduser.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.tx_login_iduser.ForeColor = System.Drawing.Color.Black
        Me.tx_login_iduser.Location = New System.Drawing.Point(49, 119)
        Me.tx_login_iduser.Name = "tx_login_iduser"
        Me.tx_login_iduser.Size = New System.Drawing.Size(196, 29)
        Me.tx_login_iduser.TabIndex = 4
        '
        'tx_login_password
        '
        Me.tx_login_password.BackColor = System.Drawing.SystemColors.Window
        Me.tx_login_password.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.tx_login_password.ForeColor = System.Drawing.Color.Black
        Me.tx_login_password.Location = New System.Drawing.Point(49, 160)
        Me.tx_login_password.Name = "tx_login_password"
        Me.tx_login_password.Size = New System.Drawing.Size(196, 29)
        Me.tx_login_password.TabIndex = 5
        Me.tx_login_password.UseSystemPasswordChar = True
        '
        'ck_login_ricordalogin
        '
        Me.ck_login_ricordalogin.AutoSize = True
        Me.ck_login_ricordalogin.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ck_login_ricordalogin.Location = New System.Drawing.Point(66, 212)
        Me.ck_login_ricordalogin.Name = "ck_login_ricordalogin"
        Me.ck_login_ricordalogin.Size = New System.Drawing.Size(94, 19)
        Me.ck_login_ricordalogin.TabIndex = 6
        Me.ck_login_ricordalogin.Text = "ricorda login"
        Me.ck_login_ricordalogin.UseVisualStyleBackColor = True
        '
        'bt_login_accedi
        '
        Me.bt_login_accedi.BackColor = System.Drawing.Color.DimGray
        Me.bt_login_accedi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_login_accedi.Font = New System.Drawing.Font("Arial Narrow", 10.0!)
        Me.bt_login_accedi.ForeColor = System.Drawing.Color.White
        Me.bt_login_accedi.Location = New System.Drawing.Point(109, 249)
        Me.bt_login_accedi.Name = "bt_login_accedi"
        Me.bt_login_accedi.Size = New System.Drawing.Size(85, 30)
        Me.bt_login_accedi.TabIndex = 7
        Me.bt_login_accedi.Text = "ACCEDI"
        Me.bt_login_accedi.UseVisualStyleBackColor = False
        '
        'bt_login_annulla
        '
        Me.bt_login_annulla.BackColor = System.Drawing.Color.Red
        Me.bt_login_annulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_login_annulla.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.bt_login_annulla.ForeColor = System.Drawing.Color.White
        Me.bt_login_annulla.Location = New System.Drawing.Point(116, 285)
        Me.bt_login_annulla.Name = "bt_login_annulla"
        Me.bt_login_annulla.Size = New System.Drawing.Size(70, 28)
        Me.bt_login_annulla.TabIndex = 8
        Me.bt_login_annulla.Text = "ANNULLA"
        Me.bt_login_annulla.UseVisualStyleBackColor = False
        '
        'lk_login_registrati
        '
        Me.lk_login_registrati.AutoSize = True
        Me.lk_login_registrati.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lk_login_registrati.LinkColor = System.Drawing.Color.Black
        Me.lk_login_registrati.Location = New System.Drawing.Point(26, 415)
        Me.lk_login_registrati.Name = "lk_login_registrati"
        Me.lk_login_registrati.Size = New System.Drawing.Size(49, 14)
        Me.lk_login_registrati.TabIndex = 9
        Me.lk_login_registrati.TabStop = True
        Me.lk_login_registrati.Text = "registrati"
        Me.lk_login_registrati.VisitedLinkColor = System.Drawing.Color.Black
        '
        'lk_loing_richiedi_credenziali
        '
        Me.lk_loing_richiedi_credenziali.AutoSize = True
        Me.lk_loing_richiedi_credenziali.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lk_loing_richiedi_credenziali.LinkColor = System.Drawing.Color.Black
        Me.lk_loing_richiedi_credenziali.Location = New System.Drawing.Point(178, 415)
        Me.lk_loing_richiedi_credenziali.Name = "lk_loing_richiedi_credenziali"
        Me.lk_loing_richiedi_credenziali.Size = New System.Drawing.Size(96, 14)
        Me.lk_loing_richiedi_credenziali.TabIndex = 10
        Me.lk_loing_richiedi_credenziali.TabStop = True
        Me.lk_loing_richiedi_credenziali.Text = "richiedi credenziali"
        Me.lk_loing_richiedi_credenziali.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label5.Location = New System.Drawing.Point(26, 450)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(255, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Inserisci l'indirizzo e-mail utilizzato alla registrazione"
        '
        'tx_login_recoveryemail
        '
        Me.tx_login_recoveryemail.BackColor = System.Drawing.SystemColors.Window
        Me.tx_login_recoveryemail.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.tx_login_recoveryemail.ForeColor = System.Drawing.Color.Black
        Me.tx_login_recoveryemail.Location = New System.Drawing.Point(49, 467)
        Me.tx_login_recoveryemail.Name = "tx_login_recoveryemail"
        Me.tx_login_recoveryemail.Size = New System.Drawing.Size(196, 29)
        Me.tx_login_recoveryemail.TabIndex = 12
        '
        'bt_login_inviaricheistapassword
        '
        Me.bt_login_inviaricheistapassword.BackColor = System.Drawing.Color.DimGray
        Me.bt_login_inviaricheistapassword.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_login_inviaricheistapassword.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.bt_login_inviaricheistapassword.ForeColor = System.Drawing.Color.White
        Me.bt_login_inviaricheistapassword.Location = New System.Drawing.Point(109, 502)
        Me.bt_login_inviaricheistapassword.Name = "bt_login_inviaricheistapassword"
        Me.bt_login_inviaricheistapassword.Size = New System.Drawing.Size(85, 30)
        Me.bt_login_inviaricheistapassword.TabIndex = 13
        Me.bt_login_inviaricheistapassword.Text = "INVIA"
        Me.bt_login_inviaricheistapassword.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(26, 535)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(259, 14)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "nota: le credenziali saranno inviate alla mail utilizzata"
        '
        'tx_codicepromozione
        '
        Me.tx_codicepromozione.BackColor = System.Drawing.SystemColors.Window
        Me.tx_codicepromozione.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.tx_codicepromozione.ForeColor = System.Drawing.Color.Black
        Me.tx_codicepromozione.Location = New System.Drawing.Point(49, 366)
        Me.tx_codicepromozione.Name = "tx_codicepromozione"
        Me.tx_codicepromozione.Size = New System.Drawing.Size(196, 29)
        Me.tx_codicepromozione.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.Label3.Location = New System.Drawing.Point(45, 331)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 22)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Codice promozione"
        '
        'login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(298, 563)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tx_codicepromozione)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.bt_login_inviaricheistapassword)
        Me.Controls.Add(Me.tx_login_recoveryemail)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lk_loing_richiedi_credenziali)
        Me.Controls.Add(Me.lk_login_registrati)
        Me.Controls.Add(Me.bt_login_annulla)
        Me.Controls.Add(Me.bt_login_accedi)
        Me.Controls.Add(Me.ck_login_ricordalogin)
        Me.Controls.Add(Me.tx_login_password)
        Me.Controls.Add(Me.tx_login_iduser)
        Me.Controls.Add(Me.lb_login_pw)
        Me.Controls.Add(Me.lb_login_id)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "login"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lb_login_id As System.Windows.Forms.Label
    Friend WithEvents lb_login_pw As System.Windows.Forms.Label
    Friend WithEvents tx_login_iduser As System.Windows.Forms.TextBox
    Friend WithEvents tx_login_password As System.Windows.Forms.TextBox
    Friend WithEvents ck_login_ricordalogin As System.Windows.Forms.CheckBox
    Friend WithEvents bt_login_accedi As System.Windows.Forms.Button
    Friend WithEvents bt_login_annulla As System.Windows.Forms.Button
    Friend WithEvents lk_login_registrati As System.Windows.Forms.LinkLabel
    Friend WithEvents lk_loing_richiedi_credenziali As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx_login_recoveryemail As System.Windows.Forms.TextBox
    Friend WithEvents bt_login_inviaricheistapassword As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_codicepromozione As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
