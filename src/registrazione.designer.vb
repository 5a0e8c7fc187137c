<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class registrazione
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(registrazione))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pn_registrazione_modulo = New System.Windows.Forms.Panel()
        Me.dp_comune = New System.Windows.Forms.ComboBox()
        Me.dp_provincia = New System.Windows.Forms.ComboBox()
        Me.tx_registrati_cellulare = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tx_registrati_telefono = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tx_registrati_cap = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tx_registrati_indirizzo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tx_registrati_cognome = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tx_Registrati_nome = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tx_registrati_ragionesociale = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tx_registrati_partitaiva = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tx_registrati_codicefiscale = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tx_registrazione_ripetipassword = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tx_registrazione_password = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tx_registrati_email = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ck_confermodiaverletto = New System.Windows.Forms.CheckBox()
        Me.ck_consensodatisensibil = New System.Windows.Forms.CheckBox()
        Me.bt_invia = New System.Windows.Forms.Button()
        Me.bt_login_annulla = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.pn_registrazione_modulo.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 67)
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
        Me.Panel2.Location = New System.Drawing.Point(7, 65)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(330, 5)
        Me.Panel2.TabIndex = 1
        '
        'pn_registrazione_modulo
        '
        Me.pn_registrazione_modulo.AutoScroll = True
        Me.pn_registrazione_modulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_registrazione_modulo.Controls.Add(Me.dp_comune)
        Me.pn_registrazione_modulo.Controls.Add(Me.dp_provincia)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_cellulare)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label17)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_telefono)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label16)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label15)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label14)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_cap)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label13)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_indirizzo)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label9)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_cognome)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label12)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_Registrati_nome)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label11)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_ragionesociale)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label5)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_partitaiva)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label4)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_codicefiscale)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label10)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrazione_ripetipassword)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label8)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrazione_password)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label7)
        Me.pn_registrazione_modulo.Controls.Add(Me.Label6)
        Me.pn_registrazione_modulo.Controls.Add(Me.tx_registrati_email)
        Me.pn_registrazione_modulo.Location = New System.Drawing.Point(7, 94)
        Me.pn_registrazione_modulo.Name = "pn_registrazione_modulo"
        Me.pn_registrazione_modulo.Size = New System.Drawing.Size(330, 267)
        Me.pn_registrazione_modulo.TabIndex = 2
        '
        'dp_comune
        '
        Me.dp_comune.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dp_comune.FormattingEnabled = True
        Me.dp_comune.Location = New System.Drawing.Point(3, 474)
        Me.dp_comune.Name = "dp_comune"
        Me.dp_comune.Size = New System.Drawing.Size(278, 21)
        Me.dp_comune.TabIndex = 31
        '
        'dp_provincia
        '
        Me.dp_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dp_provincia.FormattingEnabled = True
        Me.dp_provincia.Location = New System.Drawing.Point(2, 432)
        Me.dp_provincia.Name = "dp_provincia"
        Me.dp_provincia.Size = New System.Drawing.Size(278, 21)
        Me.dp_provincia.TabIndex = 30
        '
        'tx_registrati_cellulare
        '
        Me.tx_registrati_cellulare.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_cellulare.Location = New System.Drawing.Point(2, 558)
        Me.tx_registrati_cellulare.Name = "tx_registrati_cellulare"
        Me.tx_registrati_cellulare.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_cellulare.TabIndex = 29
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(4, 540)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 15)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Cellulare"
        '
        'tx_registrati_telefono
        '
        Me.tx_registrati_telefono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_telefono.Location = New System.Drawing.Point(2, 517)
        Me.tx_registrati_telefono.Name = "tx_registrati_telefono"
        Me.tx_registrati_telefono.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_telefono.TabIndex = 27
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label16.Location = New System.Drawing.Point(4, 499)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 15)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Telefono"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.Location = New System.Drawing.Point(4, 458)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 15)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Comune"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label14.Location = New System.Drawing.Point(4, 413)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 15)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Provincia"
        '
        'tx_registrati_cap
        '
        Me.tx_registrati_cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_cap.Location = New System.Drawing.Point(2, 390)
        Me.tx_registrati_cap.Name = "tx_registrati_cap"
        Me.tx_registrati_cap.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_cap.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label13.Location = New System.Drawing.Point(4, 372)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 15)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Cap"
        '
        'tx_registrati_indirizzo
        '
        Me.tx_registrati_indirizzo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_indirizzo.Location = New System.Drawing.Point(2, 349)
        Me.tx_registrati_indirizzo.Name = "tx_registrati_indirizzo"
        Me.tx_registrati_indirizzo.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_indirizzo.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label9.Location = New System.Drawing.Point(4, 331)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 15)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Indirizzo"
        '
        'tx_registrati_cognome
        '
        Me.tx_registrati_cognome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_cognome.Location = New System.Drawing.Point(3, 308)
        Me.tx_registrati_cognome.Name = "tx_registrati_cognome"
        Me.tx_registrati_cognome.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_cognome.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label12.Location = New System.Drawing.Point(4, 290)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 15)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Cognome"
        '
        'tx_Registrati_nome
        '
        Me.tx_Registrati_nome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_Registrati_nome.Location = New System.Drawing.Point(2, 267)
        Me.tx_Registrati_nome.Name = "tx_Registrati_nome"
        Me.tx_Registrati_nome.Size = New System.Drawing.Size(278, 20)
        Me.tx_Registrati_nome.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(4, 249)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 15)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Nome"
        '
        'tx_registrati_ragionesociale
        '
        Me.tx_registrati_ragionesociale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_ragionesociale.Location = New System.Drawing.Point(2, 226)
        Me.tx_registrati_ragionesociale.Name = "tx_registrati_ragionesociale"
        Me.tx_registrati_ragionesociale.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_ragionesociale.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(4, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Ragione sociale"
        '
        'tx_registrati_partitaiva
        '
        Me.tx_registrati_partitaiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_partitaiva.Location = New System.Drawing.Point(2, 185)
        Me.tx_registrati_partitaiva.Name = "tx_registrati_partitaiva"
        Me.tx_registrati_partitaiva.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_partitaiva.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(4, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Partita IVA"
        '
        'tx_registrati_codicefiscale
        '
        Me.tx_registrati_codicefiscale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_codicefiscale.Location = New System.Drawing.Point(2, 144)
        Me.tx_registrati_codicefiscale.Name = "tx_registrati_codicefiscale"
        Me.tx_registrati_codicefiscale.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_codicefiscale.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(4, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 15)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Codice fiscale"
        '
        'tx_registrazione_ripetipassword
        '
        Me.tx_registrazione_ripetipassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrazione_ripetipassword.Location = New System.Drawing.Point(2, 103)
        Me.tx_registrazione_ripetipassword.Name = "tx_registrazione_ripetipassword"
        Me.tx_registrazione_ripetipassword.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrazione_ripetipassword.TabIndex = 5
        Me.tx_registrazione_ripetipassword.UseSystemPasswordChar = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(4, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Ripeti password"
        '
        'tx_registrazione_password
        '
        Me.tx_registrazione_password.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrazione_password.Location = New System.Drawing.Point(2, 62)
        Me.tx_registrazione_password.Name = "tx_registrazione_password"
        Me.tx_registrazione_password.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrazione_password.TabIndex = 3
        Me.tx_registrazione_password.UseSystemPasswordChar = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(4, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 15)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Passowrd"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(4, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 15)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Email"
        '
        'tx_registrati_email
        '
        Me.tx_registrati_email.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_registrati_email.Location = New System.Drawing.Point(2, 21)
        Me.tx_registrati_email.Name = "tx_registrati_email"
        Me.tx_registrati_email.Size = New System.Drawing.Size(278, 20)
        Me.tx_registrati_email.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(7, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Registrati"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.ForeColor = System.Drawing.Color.Red
        Me.Panel3.Location = New System.Drawing.Point(7, 364)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(330, 89)
        Me.Panel3.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(331, 78)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = resources.GetString("Label18.Text")
        '
        'ck_confermodiaverletto
        '
        Me.ck_confermodiaverletto.AutoSize = True
        Me.ck_confermodiaverletto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_confermodiaverletto.Location = New System.Drawing.Point(7, 460)
        Me.ck_confermodiaverletto.MaximumSize = New System.Drawing.Size(330, 0)
        Me.ck_confermodiaverletto.Name = "ck_confermodiaverletto"
        Me.ck_confermodiaverletto.Size = New System.Drawing.Size(318, 36)
        Me.ck_confermodiaverletto.TabIndex = 5
        Me.ck_confermodiaverletto.Text = "Confermo di aver letto e accettato quanto sopra " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW( _
            10) & "descritto ."
        Me.ck_confermodiaverletto.UseCompatibleTextRendering = True
        Me.ck_confermodiaverletto.UseVisualStyleBackColor = True
        '
        'ck_consensodatisensibil
        '
        Me.ck_consensodatisensibil.AutoSize = True
        Me.ck_consensodatisensibil.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_consensodatisensibil.Location = New System.Drawing.Point(7, 488)
        Me.ck_consensodatisensibil.MaximumSize = New System.Drawing.Size(330, 0)
        Me.ck_consensodatisensibil.Name = "ck_consensodatisensibil"
        Me.ck_consensodatisensibil.Size = New System.Drawing.Size(306, 36)
        Me.ck_consensodatisensibil.TabIndex = 6
        Me.ck_consensodatisensibil.Text = "Do il consenso al trattamento dei dati sensibili " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "personali ai sensi della Legge 675/96 e SMI." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ck_consensodatisensibil.UseCompatibleTextRendering = True
        Me.ck_consensodatisensibil.UseVisualStyleBackColor = True
        '
        'bt_invia
        '
        Me.bt_invia.BackColor = System.Drawing.Color.DimGray
        Me.bt_invia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_invia.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.bt_invia.ForeColor = System.Drawing.Color.White
        Me.bt_invia.Location = New System.Drawing.Point(240, 530)
        Me.bt_invia.Name = "bt_invia"
        Me.bt_invia.Size = New System.Drawing.Size(85, 30)
        Me.bt_invia.TabIndex = 9
        Me.bt_invia.Text = "INVIA"
        Me.bt_invia.UseVisualStyleBackColor = False
        '
        'bt_login_annulla
        '
        Me.bt_login_annulla.BackColor = System.Drawing.Color.Red
        Me.bt_login_annulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_login_annulla.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.bt_login_annulla.ForeColor = System.Drawing.Color.White
        Me.bt_login_annulla.Location = New System.Drawing.Point(27, 530)
        Me.bt_login_annulla.Name = "bt_login_annulla"
        Me.bt_login_annulla.Size = New System.Drawing.Size(70, 28)
        Me.bt_login_annulla.TabIndex = 10
        Me.bt_login_annulla.Text = "ANNULLA"
        Me.bt_login_annulla.UseVisualStyleBackColor = False
        '
        'registrazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(346, 591)
        Me.ControlBox = False
        Me.Controls.Add(Me.bt_login_annulla)
        Me.Controls.Add(Me.bt_invia)
        Me.Controls.Add(Me.ck_consensodatisensibil)
        Me.Controls.Add(Me.ck_confermodiaverletto)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pn_registrazione_modulo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "registrazione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "registrazione"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pn_registrazione_modulo.ResumeLayout(False)
        Me.pn_registrazione_modulo.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pn_registrazione_modulo As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_codicefiscale As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tx_registrazione_ripetipassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tx_registrazione_password As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_email As System.Windows.Forms.TextBox
    Friend WithEvents tx_registrati_cognome As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tx_Registrati_nome As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_ragionesociale As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_partitaiva As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_cellulare As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_cap As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tx_registrati_indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ck_confermodiaverletto As System.Windows.Forms.CheckBox
    Friend WithEvents ck_consensodatisensibil As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents bt_invia As System.Windows.Forms.Button
    Friend WithEvents bt_login_annulla As System.Windows.Forms.Button
    Friend WithEvents dp_comune As System.Windows.Forms.ComboBox
    Friend WithEvents dp_provincia As System.Windows.Forms.ComboBox
End Class
