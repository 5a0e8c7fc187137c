Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pn_pannelloutente_formazione = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pn_master_footer = New System.Windows.Forms.Panel()
        Me.bt_master_avanti = New System.Windows.Forms.Button()
        Me.bt_master_ok = New System.Windows.Forms.Button()
        Me.bt_master_indietro = New System.Windows.Forms.Button()
        Me.pn_master_top = New System.Windows.Forms.Panel()
        Me.bt_selezionaauto_apriticket = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tx_master_cerca = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt_main_pannelloutente = New System.Windows.Forms.Button()
        Me.lb_master_nomeutente = New System.Windows.Forms.Label()
        Me.lb_master_id_utente = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.bt_master_chiudi = New System.Windows.Forms.Button()
        Me.bt_master_impostazioni = New System.Windows.Forms.Button()
        Me.bt_master_stampa = New System.Windows.Forms.Button()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.lb_version = New System.Windows.Forms.Label()
        Me.lb_master_title = New System.Windows.Forms.Label()
        Me.pn_container = New System.Windows.Forms.Panel()
        Me.pn_ticket = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lb_Seleziona_ticket = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lb_pannelloticket_titolo_dativeicolo = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.treeview_ticket_sistema = New System.Windows.Forms.TreeView()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.dp_ticket_impianto = New System.Windows.Forms.ComboBox()
        Me.lb_pannelloticket_titolo_impianto = New System.Windows.Forms.Label()
        Me.lb_pannelloticket_titolo_sistema = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.gv_pannellotciket_elencofile = New System.Windows.Forms.DataGridView()
        Me.gv_pannelloticket_listafile_elimina = New System.Windows.Forms.DataGridViewImageColumn()
        Me.nomefile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_selezionaauto_sfogliafile = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.gv_pannelloticket_errori = New System.Windows.Forms.DataGridView()
        Me.codice_errore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Centralina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tx_pannelloticket_descrizioneprobelma = New System.Windows.Forms.TextBox()
        Me.lb_pagineticket_titolo_descrizioneproblema = New System.Windows.Forms.Label()
        Me.lb_pannelloticket_titolo_codicierrori = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.tx_pannelloticket_targa = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.tx_pannellotarga_kmtotali = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tx_pannelloticket_datiimmatricolazione = New System.Windows.Forms.TextBox()
        Me.lb_pannelloticket_titolo_dataimmatricolazione = New System.Windows.Forms.Label()
        Me.lb_pannelloticket_titolo_telaio = New System.Windows.Forms.Label()
        Me.tx_pannelloticket_telaio = New System.Windows.Forms.TextBox()
        Me.pn_home_strumento = New System.Windows.Forms.Panel()
        Me.pn_pagina_infoecu = New System.Windows.Forms.Panel()
        Me.lb_identificazione_impianto = New System.Windows.Forms.Label()
        Me.gv_listainfoecu = New System.Windows.Forms.DataGridView()
        Me.Parametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pn_pagine_errori = New System.Windows.Forms.Panel()
        Me.pn_pannelloerrori_pulsanti = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.gv_paginaerrori_parametri = New System.Windows.Forms.DataGridView()
        Me.Desrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pn_paginaerrori_descrizioneprobelma = New System.Windows.Forms.Panel()
        Me.WebBrowser_errori = New System.Windows.Forms.WebBrowser()
        Me.lb_paginaerrori_titolo_descrizione_dtc = New System.Windows.Forms.Label()
        Me.gv_listaerrori = New System.Windows.Forms.DataGridView()
        Me.gv_liestaerrorilabelparametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pn_pagine_attuatori = New System.Windows.Forms.Panel()
        Me.gv_paginaattuatori_pulsanti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumn8 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn9 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewButtonColumn10 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.pn_pagine_tarature = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn2 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewButtonColumn3 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pn_pagine_configurazioni = New System.Windows.Forms.Panel()
        Me.gv_paginaconfigurazioni_pulsanti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumn4 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn6 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewButtonColumn7 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.pn_pagine_simula = New System.Windows.Forms.Panel()
        Me.gv_paginasimulazioni_pulsanti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumn5 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.valore_funzione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.addfunzione = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.removefunzione = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.pn_pannellosimula_messaggi = New System.Windows.Forms.Panel()
        Me.pn_pagine_vales = New System.Windows.Forms.Panel()
        Me.pn_pulsanti_vales = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.lb_valorecoppia = New System.Windows.Forms.Label()
        Me.lb_coppia = New System.Windows.Forms.Label()
        Me.pn_freccia = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lb_valorefrecciaposizione = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gv_vales = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pn_pagine_parametri = New System.Windows.Forms.Panel()
        Me.gv_listaparametri = New System.Windows.Forms.DataGridView()
        Me.Attivo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pn_titolo_selezione = New System.Windows.Forms.Panel()
        Me.lb_titolo_selezione = New System.Windows.Forms.Label()
        Me.pn_boxidentificativi = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.bt_close_identificativi = New System.Windows.Forms.Button()
        Me.WebBrowser_descrizioneidentificativo = New System.Windows.Forms.WebBrowser()
        Me.pn_pagine_pulsanti = New System.Windows.Forms.FlowLayoutPanel()
        Me.pn_seleziona_scheda = New System.Windows.Forms.Panel()
        Me.pn_paginaselezioneschede_impianto = New System.Windows.Forms.FlowLayoutPanel()
        Me.dp_selezionascheda_impianto = New System.Windows.Forms.ComboBox()
        Me.li_elencoschede = New System.Windows.Forms.ListBox()
        Me.pn_paginaselezioneschede_sistema = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_richiediscehda = New System.Windows.Forms.Button()
        Me.pn_seleziona_auto = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.bt_selezionaauto_poweronoff = New System.Windows.Forms.Button()
        Me.bt_selezionaauto_avvia = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_selezionaauto_marca = New System.Windows.Forms.Button()
        Me.bt_selezionaauto_modello = New System.Windows.Forms.Button()
        Me.bt_selezionaauto_motorizzazione = New System.Windows.Forms.Button()
        Me.bt_selezionaauto_codicemotore = New System.Windows.Forms.Button()
        Me.bt_Selezionauato_sistema = New System.Windows.Forms.Button()
        Me.bt_selezionaauto_impianto = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.listview_elencoauto = New System.Windows.Forms.ListBox()
        Me.bt_selezionaauto_connessioni = New System.Windows.Forms.Button()
        Me.pn_connessioni_strumento = New System.Windows.Forms.Panel()
        Me.bt_close_panel_connettori = New System.Windows.Forms.Button()
        Me.web_browser_connettore = New System.Windows.Forms.WebBrowser()
        Me.lb_titolo_connettore = New System.Windows.Forms.Label()
        Me.dp_connettori = New System.Windows.Forms.ComboBox()
        Me.pn_displayscheda = New System.Windows.Forms.Panel()
        Me.bt_displayscheda_allegati = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.pn_main = New System.Windows.Forms.Panel()
        Me.lb_titolo_main = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.bt_main_prodotti = New System.Windows.Forms.Button()
        Me.bt_main_utility = New System.Windows.Forms.Button()
        Me.bt_main_assistenza = New System.Windows.Forms.Button()
        Me.bt_manin_strumenti = New System.Windows.Forms.Button()
        Me.pn_assistenza = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lb_pannelloassistenza_descrizione_privifen = New System.Windows.Forms.Label()
        Me.lb_pannelloassistenza_descrizione_anoamlie = New System.Windows.Forms.Label()
        Me.lb_pannelloassistenza_descrizione_assistenza = New System.Windows.Forms.Label()
        Me.bt_assistenza_privifen = New System.Windows.Forms.Button()
        Me.bt_assistenza_anomalie = New System.Windows.Forms.Button()
        Me.bt_assistenza_ticket = New System.Windows.Forms.Button()
        Me.lb_titolo_assistenza = New System.Windows.Forms.Label()
        Me.pn_carrello = New System.Windows.Forms.Panel()
        Me.pn_carrello_cart = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lb_carrello_totale_valore = New System.Windows.Forms.Label()
        Me.lb_carrello_totale = New System.Windows.Forms.Label()
        Me.dp_carrello_tipospedizione = New System.Windows.Forms.ComboBox()
        Me.gv_carrello_cart_listaprodotti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pn_carrello_listaprodotti = New System.Windows.Forms.Panel()
        Me.gv_carrellao_listaprodotti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gv_listaprodotti_codiceprodotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gv_carrello_prezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gv_listacarrello_compra = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.bt_esci_carrello = New System.Windows.Forms.Button()
        Me.bt_carrello = New System.Windows.Forms.Button()
        Me.treeview_carrello_categorie = New System.Windows.Forms.TreeView()
        Me.pn_loading = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente = New System.Windows.Forms.Panel()
        Me.pn_pannelloutente_strumenti = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.gv_pannelloutente_strumenti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_servizi = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.gv_pannelloutente_servizi = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data_acquisto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data_inizio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data_scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_coupon = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.gv_pannelloutente_listacoupon = New System.Windows.Forms.DataGridView()
        Me.gv_listacoupon_codice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gv_listacoupon_descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gv_listacoupon_datautilizzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_fatture = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.gv_pannelloutente_listafatture = New System.Windows.Forms.DataGridView()
        Me.gv_listafatture_numero_fattura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gv_listafattura_id_ordine = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.gv_listafatture_dataordine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gv_listafattura_totale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_cambiopw = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.InputTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_datianagrafici = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.bt_anagrafica_Salva = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_cellulare = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_telefono = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_email = New System.Windows.Forms.TextBox()
        Me.dp_anagrafica_comune = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.dp_anagrafica_provincia = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_cap = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_indirizzo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_paratitaiva = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_codicefiscale = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tx_anagrafrica_cognome = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_nome = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tx_anagrafica_ragionesociale = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_ordini = New System.Windows.Forms.Panel()
        Me.pn_pannelloutente_assistenza = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_prodotti = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_download = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pn_pannelloutente_header = New System.Windows.Forms.Panel()
        Me.lb_pannelloutente_barra_titolo = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.bt_pannelloutente_cambiopw = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_esci = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_formazione = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_assistenza = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_download = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_ordini = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_strumenti = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_servizi = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_coupon = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_fatture = New System.Windows.Forms.Button()
        Me.bt_pannelloutente_datianagrafici = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pn_selezione_strumento = New System.Windows.Forms.Panel()
        Me.pn_pulsanti_selezionastrumento = New System.Windows.Forms.FlowLayoutPanel()
        Me.lb_titolo_selezionastrumento = New System.Windows.Forms.Label()
        Me.pn_prodotti = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pn_backgroun_pulsanti_servizi = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.bt_strumenti = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.timer_life = New System.Windows.Forms.Timer(Me.components)
        Me.timer_background = New System.Windows.Forms.Timer(Me.components)
        Me.timer_letturaparametri = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker_loading = New System.ComponentModel.BackgroundWorker()
        Me.pn_pannelloutente_formazione.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pn_master_footer.SuspendLayout()
        Me.pn_master_top.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_container.SuspendLayout()
        Me.pn_ticket.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.gv_pannellotciket_elencofile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.gv_pannelloticket_errori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.pn_home_strumento.SuspendLayout()
        Me.pn_pagina_infoecu.SuspendLayout()
        CType(Me.gv_listainfoecu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pagine_errori.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.gv_paginaerrori_parametri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_paginaerrori_descrizioneprobelma.SuspendLayout()
        CType(Me.gv_listaerrori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pagine_attuatori.SuspendLayout()
        CType(Me.gv_paginaattuatori_pulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pagine_tarature.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.pn_pagine_configurazioni.SuspendLayout()
        CType(Me.gv_paginaconfigurazioni_pulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pagine_simula.SuspendLayout()
        CType(Me.gv_paginasimulazioni_pulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pagine_vales.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.pn_freccia.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv_vales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pagine_parametri.SuspendLayout()
        CType(Me.gv_listaparametri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_titolo_selezione.SuspendLayout()
        Me.pn_boxidentificativi.SuspendLayout()
        Me.pn_seleziona_scheda.SuspendLayout()
        Me.pn_paginaselezioneschede_impianto.SuspendLayout()
        Me.pn_seleziona_auto.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pn_connessioni_strumento.SuspendLayout()
        Me.pn_displayscheda.SuspendLayout()
        Me.pn_main.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.pn_assistenza.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pn_carrello.SuspendLayout()
        Me.pn_carrello_cart.SuspendLayout()
        CType(Me.gv_carrello_cart_listaprodotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_carrello_listaprodotti.SuspendLayout()
        CType(Me.gv_carrellao_listaprodotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel26.SuspendLayout()
        Me.pn_loading.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pn_pannelloutente.SuspendLayout()
        Me.pn_pannelloutente_strumenti.SuspendLayout()
        Me.Panel25.SuspendLayout()
        CType(Me.gv_pannelloutente_strumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pannelloutente_servizi.SuspendLayout()
        Me.Panel24.SuspendLayout()
        CType(Me.gv_pannelloutente_servizi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pannelloutente_coupon.SuspendLayout()
        Me.Panel23.SuspendLayout()
        CType(Me.gv_pannelloutente_listacoupon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pannelloutente_fatture.SuspendLayout()
        Me.Panel22.SuspendLayout()
        CType(Me.gv_pannelloutente_listafatture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_pannelloutente_cambiopw.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.pn_pannelloutente_datianagrafici.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.pn_pannelloutente_assistenza.SuspendLayout()
        Me.pn_pannelloutente_prodotti.SuspendLayout()
        Me.pn_pannelloutente_download.SuspendLayout()
        Me.pn_pannelloutente_header.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.pn_selezione_strumento.SuspendLayout()
        Me.pn_prodotti.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.pn_backgroun_pulsanti_servizi.SuspendLayout()
        Me.SuspendLayout()
        '
        'pn_pannelloutente_formazione
        '
        Me.pn_pannelloutente_formazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_pannelloutente_formazione.Controls.Add(Me.Label20)
        Me.pn_pannelloutente_formazione.Location = New System.Drawing.Point(123, 35)
        Me.pn_pannelloutente_formazione.Name = "pn_pannelloutente_formazione"
        Me.pn_pannelloutente_formazione.Size = New System.Drawing.Size(766, 440)
        Me.pn_pannelloutente_formazione.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(18, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Formazione"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pn_master_footer, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pn_master_top, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pn_container, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.71675!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.28325!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(900, 600)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pn_master_footer
        '
        Me.pn_master_footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.pn_master_footer.Controls.Add(Me.bt_master_avanti)
        Me.pn_master_footer.Controls.Add(Me.bt_master_ok)
        Me.pn_master_footer.Controls.Add(Me.bt_master_indietro)
        Me.pn_master_footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pn_master_footer.Location = New System.Drawing.Point(0, 568)
        Me.pn_master_footer.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_master_footer.Name = "pn_master_footer"
        Me.pn_master_footer.Size = New System.Drawing.Size(900, 32)
        Me.pn_master_footer.TabIndex = 0
        '
        'bt_master_avanti
        '
        Me.bt_master_avanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_master_avanti.FlatAppearance.BorderSize = 0
        Me.bt_master_avanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_master_avanti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_master_avanti.Location = New System.Drawing.Point(460, 0)
        Me.bt_master_avanti.Name = "bt_master_avanti"
        Me.bt_master_avanti.Size = New System.Drawing.Size(40, 32)
        Me.bt_master_avanti.TabIndex = 2
        Me.bt_master_avanti.Text = ">"
        Me.bt_master_avanti.UseVisualStyleBackColor = False
        Me.bt_master_avanti.Visible = False
        '
        'bt_master_ok
        '
        Me.bt_master_ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_master_ok.FlatAppearance.BorderSize = 0
        Me.bt_master_ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_master_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_master_ok.Location = New System.Drawing.Point(414, 1)
        Me.bt_master_ok.Name = "bt_master_ok"
        Me.bt_master_ok.Size = New System.Drawing.Size(40, 32)
        Me.bt_master_ok.TabIndex = 1
        Me.bt_master_ok.Text = "OK"
        Me.bt_master_ok.UseVisualStyleBackColor = False
        '
        'bt_master_indietro
        '
        Me.bt_master_indietro.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_master_indietro.FlatAppearance.BorderSize = 0
        Me.bt_master_indietro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_master_indietro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_master_indietro.Location = New System.Drawing.Point(368, 0)
        Me.bt_master_indietro.Name = "bt_master_indietro"
        Me.bt_master_indietro.Size = New System.Drawing.Size(40, 32)
        Me.bt_master_indietro.TabIndex = 0
        Me.bt_master_indietro.Text = "<"
        Me.bt_master_indietro.UseVisualStyleBackColor = False
        '
        'pn_master_top
        '
        Me.pn_master_top.Controls.Add(Me.bt_selezionaauto_apriticket)
        Me.pn_master_top.Controls.Add(Me.Panel2)
        Me.pn_master_top.Controls.Add(Me.Panel1)
        Me.pn_master_top.Controls.Add(Me.Button4)
        Me.pn_master_top.Controls.Add(Me.bt_master_chiudi)
        Me.pn_master_top.Controls.Add(Me.bt_master_impostazioni)
        Me.pn_master_top.Controls.Add(Me.bt_master_stampa)
        Me.pn_master_top.Controls.Add(Me.LogoBox)
        Me.pn_master_top.Controls.Add(Me.lb_version)
        Me.pn_master_top.Controls.Add(Me.lb_master_title)
        Me.pn_master_top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_master_top.Location = New System.Drawing.Point(0, 0)
        Me.pn_master_top.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_master_top.Name = "pn_master_top"
        Me.pn_master_top.Size = New System.Drawing.Size(900, 89)
        Me.pn_master_top.TabIndex = 1
        '
        'bt_selezionaauto_apriticket
        '
        Me.bt_selezionaauto_apriticket.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_selezionaauto_apriticket.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_apriticket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_apriticket.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_selezionaauto_apriticket.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_apriticket.Location = New System.Drawing.Point(186, 51)
        Me.bt_selezionaauto_apriticket.Name = "bt_selezionaauto_apriticket"
        Me.bt_selezionaauto_apriticket.Size = New System.Drawing.Size(92, 35)
        Me.bt_selezionaauto_apriticket.TabIndex = 11
        Me.bt_selezionaauto_apriticket.Text = "APRI TICKET"
        Me.bt_selezionaauto_apriticket.UseVisualStyleBackColor = False
        Me.bt_selezionaauto_apriticket.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Panel2.Controls.Add(Me.tx_master_cerca)
        Me.Panel2.Location = New System.Drawing.Point(615, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(273, 36)
        Me.Panel2.TabIndex = 10
        Me.Panel2.Visible = False
        '
        'tx_master_cerca
        '
        Me.tx_master_cerca.BackColor = System.Drawing.Color.White
        Me.tx_master_cerca.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_master_cerca.Location = New System.Drawing.Point(2, 3)
        Me.tx_master_cerca.Margin = New System.Windows.Forms.Padding(15)
        Me.tx_master_cerca.Name = "tx_master_cerca"
        Me.tx_master_cerca.Size = New System.Drawing.Size(232, 30)
        Me.tx_master_cerca.TabIndex = 10
        Me.tx_master_cerca.Text = "Cerca..."
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Controls.Add(Me.bt_main_pannelloutente)
        Me.Panel1.Controls.Add(Me.lb_master_nomeutente)
        Me.Panel1.Controls.Add(Me.lb_master_id_utente)
        Me.Panel1.Location = New System.Drawing.Point(331, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(278, 76)
        Me.Panel1.TabIndex = 9
        '
        'bt_main_pannelloutente
        '
        Me.bt_main_pannelloutente.BackColor = System.Drawing.Color.DimGray
        Me.bt_main_pannelloutente.BackgroundImage = CType(resources.GetObject("bt_main_pannelloutente.BackgroundImage"), System.Drawing.Image)
        Me.bt_main_pannelloutente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bt_main_pannelloutente.FlatAppearance.BorderSize = 0
        Me.bt_main_pannelloutente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_main_pannelloutente.Location = New System.Drawing.Point(4, 4)
        Me.bt_main_pannelloutente.Name = "bt_main_pannelloutente"
        Me.bt_main_pannelloutente.Size = New System.Drawing.Size(26, 25)
        Me.bt_main_pannelloutente.TabIndex = 2
        Me.bt_main_pannelloutente.UseVisualStyleBackColor = False
        '
        'lb_master_nomeutente
        '
        Me.lb_master_nomeutente.AutoEllipsis = True
        Me.lb_master_nomeutente.AutoSize = True
        Me.lb_master_nomeutente.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lb_master_nomeutente.ForeColor = System.Drawing.Color.White
        Me.lb_master_nomeutente.Location = New System.Drawing.Point(0, 57)
        Me.lb_master_nomeutente.MaximumSize = New System.Drawing.Size(266, 0)
        Me.lb_master_nomeutente.Name = "lb_master_nomeutente"
        Me.lb_master_nomeutente.Size = New System.Drawing.Size(266, 16)
        Me.lb_master_nomeutente.TabIndex = 1
        Me.lb_master_nomeutente.Text = "AUTOFFICINA PINCO PALLINO PROVA..."
        '
        'lb_master_id_utente
        '
        Me.lb_master_id_utente.AutoSize = True
        Me.lb_master_id_utente.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lb_master_id_utente.ForeColor = System.Drawing.Color.White
        Me.lb_master_id_utente.Location = New System.Drawing.Point(1, 36)
        Me.lb_master_id_utente.Name = "lb_master_id_utente"
        Me.lb_master_id_utente.Size = New System.Drawing.Size(69, 16)
        Me.lb_master_id_utente.TabIndex = 0
        Me.lb_master_id_utente.Text = "ID: 00000"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial Black", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(834, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 25)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "__"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.UseVisualStyleBackColor = False
        '
        'bt_master_chiudi
        '
        Me.bt_master_chiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_master_chiudi.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_master_chiudi.FlatAppearance.BorderSize = 0
        Me.bt_master_chiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_master_chiudi.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_master_chiudi.ForeColor = System.Drawing.Color.Red
        Me.bt_master_chiudi.Location = New System.Drawing.Point(870, 9)
        Me.bt_master_chiudi.Name = "bt_master_chiudi"
        Me.bt_master_chiudi.Size = New System.Drawing.Size(30, 25)
        Me.bt_master_chiudi.TabIndex = 7
        Me.bt_master_chiudi.Text = "X"
        Me.bt_master_chiudi.UseVisualStyleBackColor = False
        '
        'bt_master_impostazioni
        '
        Me.bt_master_impostazioni.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_master_impostazioni.FlatAppearance.BorderSize = 0
        Me.bt_master_impostazioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_master_impostazioni.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_master_impostazioni.ForeColor = System.Drawing.Color.White
        Me.bt_master_impostazioni.Location = New System.Drawing.Point(88, 51)
        Me.bt_master_impostazioni.Name = "bt_master_impostazioni"
        Me.bt_master_impostazioni.Size = New System.Drawing.Size(92, 35)
        Me.bt_master_impostazioni.TabIndex = 4
        Me.bt_master_impostazioni.Text = "IMPOSTAZIONI"
        Me.bt_master_impostazioni.UseVisualStyleBackColor = False
        '
        'bt_master_stampa
        '
        Me.bt_master_stampa.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.bt_master_stampa.FlatAppearance.BorderSize = 0
        Me.bt_master_stampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_master_stampa.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_master_stampa.ForeColor = System.Drawing.Color.White
        Me.bt_master_stampa.Location = New System.Drawing.Point(17, 51)
        Me.bt_master_stampa.Name = "bt_master_stampa"
        Me.bt_master_stampa.Size = New System.Drawing.Size(65, 35)
        Me.bt_master_stampa.TabIndex = 3
        Me.bt_master_stampa.Text = "STAMPA"
        Me.bt_master_stampa.UseVisualStyleBackColor = False
        '
        'LogoBox
        '
        Me.LogoBox.Image = CType(resources.GetObject("logo.Image"), System.Drawing.Image)
        Me.LogoBox.Location = New System.Drawing.Point(17, 9)
        Me.LogoBox.Name = "logo"
        Me.LogoBox.Size = New System.Drawing.Size(42, 38)
        Me.LogoBox.TabIndex = 2
        Me.LogoBox.TabStop = False
        '
        'lb_version
        '
        Me.lb_version.AutoSize = True
        Me.lb_version.Location = New System.Drawing.Point(142, 32)
        Me.lb_version.Name = "lb_version"
        Me.lb_version.Size = New System.Drawing.Size(37, 13)
        Me.lb_version.TabIndex = 1
        Me.lb_version.Text = "3.0.00"
        '
        'lb_master_title
        '
        Me.lb_master_title.AutoSize = True
        Me.lb_master_title.Font = New System.Drawing.Font("Arial Narrow", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_master_title.ForeColor = System.Drawing.Color.White
        Me.lb_master_title.Location = New System.Drawing.Point(65, 9)
        Me.lb_master_title.Name = "lb_master_title"
        Me.lb_master_title.Size = New System.Drawing.Size(80, 43)
        Me.lb_master_title.TabIndex = 0
        Me.lb_master_title.Text = "TDS"
        '
        'pn_container
        '
        Me.pn_container.BackColor = System.Drawing.Color.White
        Me.pn_container.Controls.Add(Me.pn_ticket)
        Me.pn_container.Controls.Add(Me.pn_home_strumento)
        Me.pn_container.Controls.Add(Me.pn_seleziona_scheda)
        Me.pn_container.Controls.Add(Me.pn_seleziona_auto)
        Me.pn_container.Controls.Add(Me.pn_displayscheda)
        Me.pn_container.Controls.Add(Me.pn_main)
        Me.pn_container.Controls.Add(Me.pn_assistenza)
        Me.pn_container.Controls.Add(Me.pn_carrello)
        Me.pn_container.Controls.Add(Me.pn_loading)
        Me.pn_container.Controls.Add(Me.pn_pannelloutente)
        Me.pn_container.Controls.Add(Me.pn_selezione_strumento)
        Me.pn_container.Controls.Add(Me.pn_prodotti)
        Me.pn_container.Controls.Add(Me.pn_backgroun_pulsanti_servizi)
        Me.pn_container.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn_container.Location = New System.Drawing.Point(0, 89)
        Me.pn_container.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_container.Name = "pn_container"
        Me.pn_container.Size = New System.Drawing.Size(900, 479)
        Me.pn_container.TabIndex = 2
        '
        'pn_ticket
        '
        Me.pn_ticket.BackColor = System.Drawing.Color.White
        Me.pn_ticket.Controls.Add(Me.Panel15)
        Me.pn_ticket.Controls.Add(Me.Label7)
        Me.pn_ticket.Controls.Add(Me.Label6)
        Me.pn_ticket.Controls.Add(Me.Label5)
        Me.pn_ticket.Controls.Add(Me.lb_pannelloticket_titolo_dativeicolo)
        Me.pn_ticket.Controls.Add(Me.Panel14)
        Me.pn_ticket.Controls.Add(Me.Panel13)
        Me.pn_ticket.Controls.Add(Me.Panel12)
        Me.pn_ticket.Controls.Add(Me.Panel11)
        Me.pn_ticket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn_ticket.Location = New System.Drawing.Point(0, 0)
        Me.pn_ticket.Margin = New System.Windows.Forms.Padding(0)
        Me.pn_ticket.Name = "pn_ticket"
        Me.pn_ticket.Size = New System.Drawing.Size(900, 479)
        Me.pn_ticket.TabIndex = 10
        Me.pn_ticket.Visible = False
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Panel15.Controls.Add(Me.lb_Seleziona_ticket)
        Me.Panel15.Location = New System.Drawing.Point(0, 447)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(900, 31)
        Me.Panel15.TabIndex = 7
        '
        'lb_Seleziona_ticket
        '
        Me.lb_Seleziona_ticket.AutoSize = True
        Me.lb_Seleziona_ticket.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Seleziona_ticket.Location = New System.Drawing.Point(10, 7)
        Me.lb_Seleziona_ticket.MaximumSize = New System.Drawing.Size(880, 0)
        Me.lb_Seleziona_ticket.Name = "lb_Seleziona_ticket"
        Me.lb_Seleziona_ticket.Size = New System.Drawing.Size(49, 14)
        Me.lb_Seleziona_ticket.TabIndex = 1
        Me.lb_Seleziona_ticket.Text = "Label23"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(554, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Specifiche tecniche"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(553, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Allegati"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(12, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Dati diagnostici"
        '
        'lb_pannelloticket_titolo_dativeicolo
        '
        Me.lb_pannelloticket_titolo_dativeicolo.AutoSize = True
        Me.lb_pannelloticket_titolo_dativeicolo.BackColor = System.Drawing.Color.Gray
        Me.lb_pannelloticket_titolo_dativeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb_pannelloticket_titolo_dativeicolo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_pannelloticket_titolo_dativeicolo.ForeColor = System.Drawing.Color.White
        Me.lb_pannelloticket_titolo_dativeicolo.Location = New System.Drawing.Point(12, 13)
        Me.lb_pannelloticket_titolo_dativeicolo.Name = "lb_pannelloticket_titolo_dativeicolo"
        Me.lb_pannelloticket_titolo_dativeicolo.Size = New System.Drawing.Size(83, 17)
        Me.lb_pannelloticket_titolo_dativeicolo.TabIndex = 0
        Me.lb_pannelloticket_titolo_dativeicolo.Text = "Dati veicolo"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.treeview_ticket_sistema)
        Me.Panel14.Controls.Add(Me.Panel16)
        Me.Panel14.Controls.Add(Me.lb_pannelloticket_titolo_impianto)
        Me.Panel14.Controls.Add(Me.lb_pannelloticket_titolo_sistema)
        Me.Panel14.Location = New System.Drawing.Point(553, 201)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(340, 240)
        Me.Panel14.TabIndex = 3
        '
        'treeview_ticket_sistema
        '
        Me.treeview_ticket_sistema.Location = New System.Drawing.Point(6, 28)
        Me.treeview_ticket_sistema.Name = "treeview_ticket_sistema"
        Me.treeview_ticket_sistema.Size = New System.Drawing.Size(329, 97)
        Me.treeview_ticket_sistema.TabIndex = 15
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.dp_ticket_impianto)
        Me.Panel16.Location = New System.Drawing.Point(6, 150)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(327, 79)
        Me.Panel16.TabIndex = 14
        '
        'dp_ticket_impianto
        '
        Me.dp_ticket_impianto.DropDownHeight = 150
        Me.dp_ticket_impianto.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.dp_ticket_impianto.FormattingEnabled = True
        Me.dp_ticket_impianto.IntegralHeight = False
        Me.dp_ticket_impianto.Items.AddRange(New Object() {"prova1", "prova2", "prova3", "prova4", "prova5", "prova6"})
        Me.dp_ticket_impianto.Location = New System.Drawing.Point(41, 31)
        Me.dp_ticket_impianto.Name = "dp_ticket_impianto"
        Me.dp_ticket_impianto.Size = New System.Drawing.Size(247, 26)
        Me.dp_ticket_impianto.TabIndex = 0
        '
        'lb_pannelloticket_titolo_impianto
        '
        Me.lb_pannelloticket_titolo_impianto.AutoSize = True
        Me.lb_pannelloticket_titolo_impianto.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.lb_pannelloticket_titolo_impianto.Location = New System.Drawing.Point(0, 130)
        Me.lb_pannelloticket_titolo_impianto.Name = "lb_pannelloticket_titolo_impianto"
        Me.lb_pannelloticket_titolo_impianto.Size = New System.Drawing.Size(58, 17)
        Me.lb_pannelloticket_titolo_impianto.TabIndex = 13
        Me.lb_pannelloticket_titolo_impianto.Text = "Impianti"
        '
        'lb_pannelloticket_titolo_sistema
        '
        Me.lb_pannelloticket_titolo_sistema.AutoSize = True
        Me.lb_pannelloticket_titolo_sistema.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.lb_pannelloticket_titolo_sistema.Location = New System.Drawing.Point(3, 11)
        Me.lb_pannelloticket_titolo_sistema.Name = "lb_pannelloticket_titolo_sistema"
        Me.lb_pannelloticket_titolo_sistema.Size = New System.Drawing.Size(62, 17)
        Me.lb_pannelloticket_titolo_sistema.TabIndex = 12
        Me.lb_pannelloticket_titolo_sistema.Text = "Sistema"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.gv_pannellotciket_elencofile)
        Me.Panel13.Controls.Add(Me.bt_selezionaauto_sfogliafile)
        Me.Panel13.Location = New System.Drawing.Point(553, 22)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(340, 159)
        Me.Panel13.TabIndex = 2
        '
        'gv_pannellotciket_elencofile
        '
        Me.gv_pannellotciket_elencofile.AllowUserToAddRows = False
        Me.gv_pannellotciket_elencofile.AllowUserToDeleteRows = False
        Me.gv_pannellotciket_elencofile.AllowUserToOrderColumns = True
        Me.gv_pannellotciket_elencofile.AllowUserToResizeColumns = False
        Me.gv_pannellotciket_elencofile.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightGray
        Me.gv_pannellotciket_elencofile.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gv_pannellotciket_elencofile.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_pannellotciket_elencofile.BackgroundColor = System.Drawing.Color.White
        Me.gv_pannellotciket_elencofile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_pannellotciket_elencofile.ColumnHeadersVisible = False
        Me.gv_pannellotciket_elencofile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gv_pannelloticket_listafile_elimina, Me.nomefile})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_pannellotciket_elencofile.DefaultCellStyle = DataGridViewCellStyle2
        Me.gv_pannellotciket_elencofile.Location = New System.Drawing.Point(6, 47)
        Me.gv_pannellotciket_elencofile.MultiSelect = False
        Me.gv_pannellotciket_elencofile.Name = "gv_pannellotciket_elencofile"
        Me.gv_pannellotciket_elencofile.ReadOnly = True
        Me.gv_pannellotciket_elencofile.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gv_pannellotciket_elencofile.RowHeadersVisible = False
        Me.gv_pannellotciket_elencofile.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gv_pannellotciket_elencofile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gv_pannellotciket_elencofile.ShowCellErrors = False
        Me.gv_pannellotciket_elencofile.ShowCellToolTips = False
        Me.gv_pannellotciket_elencofile.ShowEditingIcon = False
        Me.gv_pannellotciket_elencofile.ShowRowErrors = False
        Me.gv_pannellotciket_elencofile.Size = New System.Drawing.Size(329, 91)
        Me.gv_pannellotciket_elencofile.TabIndex = 12
        '
        'gv_pannelloticket_listafile_elimina
        '
        Me.gv_pannelloticket_listafile_elimina.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.gv_pannelloticket_listafile_elimina.FillWeight = 30.0!
        Me.gv_pannelloticket_listafile_elimina.HeaderText = "elimina"
        Me.gv_pannelloticket_listafile_elimina.Image = CType(resources.GetObject("gv_pannelloticket_listafile_elimina.Image"), System.Drawing.Image)
        Me.gv_pannelloticket_listafile_elimina.Name = "gv_pannelloticket_listafile_elimina"
        Me.gv_pannelloticket_listafile_elimina.ReadOnly = True
        '
        'nomefile
        '
        Me.nomefile.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nomefile.DataPropertyName = "nomefile"
        Me.nomefile.FillWeight = 180.0!
        Me.nomefile.HeaderText = "nome_file"
        Me.nomefile.Name = "nomefile"
        Me.nomefile.ReadOnly = True
        '
        'bt_selezionaauto_sfogliafile
        '
        Me.bt_selezionaauto_sfogliafile.BackColor = System.Drawing.Color.Red
        Me.bt_selezionaauto_sfogliafile.FlatAppearance.BorderSize = 0
        Me.bt_selezionaauto_sfogliafile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_selezionaauto_sfogliafile.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.bt_selezionaauto_sfogliafile.ForeColor = System.Drawing.Color.White
        Me.bt_selezionaauto_sfogliafile.Location = New System.Drawing.Point(6, 15)
        Me.bt_selezionaauto_sfogliafile.Name = "bt_selezionaauto_sfogliafile"
        Me.bt_selezionaauto_sfogliafile.Size = New System.Drawing.Size(75, 23)
        Me.bt_selezionaauto_sfogliafile.TabIndex = 0
        Me.bt_selezionaauto_sfogliafile.Text = "Sfoglia..."
        Me.bt_selezionaauto_sfogliafile.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.gv_pannelloticket_errori)
        Me.Panel12.Controls.Add(Me.tx_pannelloticket_descrizioneprobelma)
        Me.Panel12.Controls.Add(Me.lb_pagineticket_titolo_descrizioneproblema)
        Me.Panel12.Controls.Add(Me.lb_pannelloticket_titolo_codicierrori)
        Me.Panel12.Location = New System.Drawing.Point(12, 201)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(519, 240)
        Me.Panel12.TabIndex = 1
        '
        'gv_pannelloticket_errori
        '
        Me.gv_pannelloticket_errori.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_pannelloticket_errori.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gv_pannelloticket_errori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_pannelloticket_errori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codice_errore, Me.Centralina, Me.Descrizione})
        Me.gv_pannelloticket_errori.Location = New System.Drawing.Point(16, 26)
        Me.gv_pannelloticket_errori.Name = "gv_pannelloticket_errori"
        Me.gv_pannelloticket_errori.RowHeadersVisible = False
        Me.gv_pannelloticket_errori.Size = New System.Drawing.Size(486, 99)
        Me.gv_pannelloticket_errori.TabIndex = 59
        '
        'codice_errore
        '
        Me.codice_errore.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.codice_errore.DefaultCellStyle = DataGridViewCellStyle4
        Me.codice_errore.FillWeight = 150.0!
        Me.codice_errore.HeaderText = "Codice errore"
        Me.codice_errore.Name = "codice_errore"
        Me.codice_errore.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Centralina
        '
        Me.Centralina.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Centralina.DefaultCellStyle = DataGridViewCellStyle5
        Me.Centralina.FillWeight = 150.0!
        Me.Centralina.HeaderText = "Centralina"
        Me.Centralina.Name = "Centralina"
        Me.Centralina.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Descrizione
        '
        Me.Descrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Descrizione.DefaultCellStyle = DataGridViewCellStyle6
        Me.Descrizione.FillWeight = 400.0!
        Me.Descrizione.HeaderText = "Descrizione errore"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
