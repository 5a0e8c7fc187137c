' Stand-in for the vendor's web service (WorkshopClient/ServiceReference1), which can't be had
' here. It hosts, on the endpoint named by src/App.config, a BasicHttpBinding service with the
' operations the program calls, under the program's contract name and namespace. Every answer is
' computed from dati.xml beside it and from the arguments; what it writes (registrations,
' tickets with their attachment, changed passwords) goes to a copy in the state folder given as
' first argument. The licence check always refuses and no function is sold as bought.
' It also answers, as the web proxy that src/App.config names, the attachment downloads that
' box_allegati asks of http://service.example/download.ashx.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.ServiceModel

<ServiceContract(Name:="IService", [Namespace]:="http://tempuri.org/")>
Public Interface IService
    <OperationContract> Function get_isconnected() As Boolean
    <OperationContract> Function verificautente(user_id As String, password As String) As Boolean
    <OperationContract> Function nome_cliente(user_id As String, utente As String, password As String) As String
    <OperationContract> Function Getidutente(user_id As String, utente As String, password As String) As String
    <OperationContract> Function Check_codicepromozione(utente As String, password As String, codicepromozione As String) As DataSet
    <OperationContract> Function Getprovincia() As DataSet
    <OperationContract> Function Getcomune(id_provincia As String) As DataSet
    <OperationContract> Function Verificaemail(email As String) As Boolean
    <OperationContract> Function invia_registrazione(email As String, password As String, tipo_utente As String, codice_fiscale As String, partita_iva As String, ragione_sociale As String, nome As String, cognome As String, indirizzo As String, cap As String, provincia As String, comune As String, telefono As String, cellulare As String) As Boolean
    <OperationContract> Function GetMarca(value As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function GetModelli(value As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function GetMotorizzazioni(value As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function GetCodiceMotore(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function GetSistema(utente As String, password As String) As DataSet
    <OperationContract> Function GetImpianti(value As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function GetImpianti_codicemotoresistema(codice_motore As String, impianto As String, utente As String, password As String) As DataSet
    <OperationContract> Function GetMarca_funzioni_strumento(value As Integer, utente As String, password As String, id_Strumento As String) As DataSet
    <OperationContract> Function GetModelli_funzioni_strumento(value As Integer, utente As String, password As String, id_strumento As String) As DataSet
    <OperationContract> Function GetMotorizzazioni_funzioni_strumento(value As Integer, utente As String, password As String, id_Strumento As String) As DataSet
    <OperationContract> Function GetCodiceMotore_funzioni_strumento(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, utente As String, password As String, id_strumento As String) As DataSet
    <OperationContract> Function GetSistema_codicemotore_funzioni_strumento(value As Integer, utente As String, password As String, id_Strumento As String) As DataSet
    <OperationContract> Function GetImpianti_codicemotoresistema_funzioni(codice_motore As String, impianto As String, utente As String, password As String) As DataSet
    <OperationContract> Function GetCategoriabancadati(utente As String, password As String) As DataSet
    <OperationContract> Function GetBancadati(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_categoria As Integer, id_sistema As Integer, id_impianto As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function GetAnomalie(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_sistema As Integer, id_impianto As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function Getpermessoletturascheda(user_id As String, tipo_scheda As Integer, id_scheda As String, utente As String, password As String) As Boolean
    <OperationContract> Function Getschedaanomalia(value As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function Getschedabancadati(value As Integer, utente As String, password As String) As DataSet
    <OperationContract> Function GetAllegati(utente As String, password As String, tipo_scheda As String, id_scheda As String) As DataSet
    <OperationContract> Function GetGalleria(utente As String, password As String, tipo_scheda As String, id_scheda As String) As DataSet
    <OperationContract> Function inviaticket(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_sistema As Integer, id_impianto As Integer, telaio As String, anno As String, sistema As String, diagno As String, nome_file As String, file As Byte(), codici_erorre As String, descrizioen As String, user_id As String, targa As String, km_tot As String, centralina_errore As String, diagnosi_utilizzata As String, utente As String, password As String) As Boolean
    <OperationContract> Function GetStrumenti(utente As String, password As String) As DataSet
    <OperationContract> Function Check_licenza(utente As String, password As String, id_strumento As String, seriale As String, cpu_id As String, ip_locale As String, hostname As String) As DataSet
    <OperationContract> Function GetConnettore(utente As String, password As String, id_strumento As String, id_impianto As String) As DataSet
    <OperationContract> Function Getconfigurazionestrumento(id_impianto As String, id_marca As String, id_modello As String, id_motorizzazione As String, id_codicemotore As String, id_strumento As String, utente As String, password As String) As DataSet
    <OperationContract> Function Getpannelloutente_Datianagrafici(utente As String, password As String) As DataSet
    <OperationContract> Function Getpannelloutente_fatture(utente As String, password As String) As DataSet
    <OperationContract> Function Getpannelloutente_ordini(utente As String, password As String) As DataSet
    <OperationContract> Function Getpannelloutente_coupon(utente As String, password As String) As DataSet
    <OperationContract> Function Getpannelloutente_servizi(utente As String, password As String) As DataSet
    <OperationContract> Function Getpannelloutente_strumenti(utente As String, password As String) As DataSet
    <OperationContract> Function Getpannelloutente_cambiopw(utente As String, password As String, new_password As String) As Boolean
    <OperationContract> Function Get_carrello_categorieprodotti(utente As String, password As String) As DataSet
    <OperationContract> Function Get_carrello_prodotti(utente As String, password As String, id_categoria As String) As DataSet
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single, IncludeExceptionDetailInFaults:=True)>
Public Class Servizio
    Implements IService

    Public Shared dati As New DataSet
    Public Shared cartella_dati As String
    Public Shared cartella_stato As String

    '--------------------------------------------------------------------- dati
    Public Shared Sub Carica()
        Dim copia As String = Path.Combine(cartella_stato, "dati.xml")
        dati.ReadXml(If(File.Exists(copia), copia, Path.Combine(cartella_dati, "dati.xml")), XmlReadMode.ReadSchema)
    End Sub

    Private Shared Sub Salva()
        dati.WriteXml(Path.Combine(cartella_stato, "dati.xml"), XmlWriteMode.WriteSchema)
    End Sub

    ' A whole-number argument for a filter expression ("" and text give 0).
    Private Shared Function Intero(valore As Object) As Long
        Return CLng(Val(valore))
    End Function

    ' The text as a filter literal.
    Private Shared Function Letterale(valore As String) As String
        Return "'" & If(valore, "").Replace("'", "''") & "'"
    End Function

    ' "campo = valore", or any row when the program passes 0 for "all".
    Private Shared Function Uguale(campo As String, valore As Object) As String
        Return If(Intero(valore) = 0, "1=1", campo & "=" & Intero(valore))
    End Function

    ' One table with the chosen columns, in that order, of the rows that pass the filter.
    Private Shared Function Risposta(tabella As String, filtro As String, ordine As String, ParamArray colonne As String()) As DataSet
        Dim vista As New DataView(dati.Tables(tabella), filtro, ordine, DataViewRowState.CurrentRows)
        Dim ds As New DataSet
        ds.Tables.Add(vista.ToTable(tabella, False, colonne))
        Return ds
    End Function

    Private Shared Function TrovaUtente(user_id As String, password As String) As DataRow
        Return dati.Tables("utenti").Select("user_id=" & Letterale(user_id) & " and password=" & Letterale(password)).FirstOrDefault
    End Function

    ' Every operation that takes credentials refuses wrong ones.
    Private Shared Sub Controlla(user_id As String, password As String)
        If IsNothing(TrovaUtente(user_id, password)) Then Throw New FaultException("Utente o password non validi")
    End Sub

    ' Ids of a column of the rows that pass the filter, as "id in (...)" for another filter.
    Private Shared Function Tra(campo As String, tabella As String, colonna As String, filtro As String) As String
        Dim ids = dati.Tables(tabella).Select(filtro).Select(Function(r) CStr(r(colonna))).Distinct.ToList
        ids.Add("-1")
        Return campo & " in (" & String.Join(",", ids) & ")"
    End Function

    '--------------------------------------------------------------------- accesso e registrazione
    Public Function get_isconnected() As Boolean Implements IService.get_isconnected
        Return True
    End Function

    Public Function verificautente(user_id As String, password As String) As Boolean Implements IService.verificautente
        Return Not IsNothing(TrovaUtente(user_id, password))
    End Function

    Public Function nome_cliente(user_id As String, utente As String, password As String) As String Implements IService.nome_cliente
        Controlla(utente, password)
        Return dati.Tables("utenti").Select("user_id=" & Letterale(user_id)).Select(Function(r) CStr(r("nome_cliente"))).FirstOrDefault
    End Function

    Public Function Getidutente(user_id As String, utente As String, password As String) As String Implements IService.Getidutente
        Controlla(utente, password)
        Return dati.Tables("utenti").Select("user_id=" & Letterale(user_id)).Select(Function(r) CStr(r("id_utente"))).FirstOrDefault
    End Function

    Public Function Check_codicepromozione(utente As String, password As String, codicepromozione As String) As DataSet Implements IService.Check_codicepromozione
        Controlla(utente, password)
        Dim dt As New DataTable("promozione")
        dt.Columns.Add("esito", GetType(Boolean))
        dt.Columns.Add("descrizione")
        Dim trovato As DataRow = dati.Tables("promozioni").Select("codice=" & Letterale(If(codicepromozione, "").Trim)).FirstOrDefault
        dt.Rows.Add(Not IsNothing(trovato), If(IsNothing(trovato), "", trovato("descrizione")))
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    Public Function Getprovincia() As DataSet Implements IService.Getprovincia
        Return Risposta("province", "", "", "codice_provincia", "nome_provincia")
    End Function

    Public Function Getcomune(id_provincia As String) As DataSet Implements IService.Getcomune
        Return Risposta("comuni", "codice_provincia=" & Intero(id_provincia), "", "codice_comune", "nome_comune")
    End Function

    Public Function Verificaemail(email As String) As Boolean Implements IService.Verificaemail
        Dim filtro As String = "email=" & Letterale(If(email, "").Trim)
        Return dati.Tables("utenti").Select(filtro).Length + dati.Tables("registrazioni").Select(filtro).Length > 0
    End Function

    Public Function invia_registrazione(email As String, password As String, tipo_utente As String, codice_fiscale As String, partita_iva As String, ragione_sociale As String, nome As String, cognome As String, indirizzo As String, cap As String, provincia As String, comune As String, telefono As String, cellulare As String) As Boolean Implements IService.invia_registrazione
        ' A partita IVA that already has an account or a registration is refused.
        If dati.Tables("utenti").Select("piva=" & Letterale(partita_iva)).Length + dati.Tables("registrazioni").Select("partita_iva=" & Letterale(partita_iva)).Length > 0 Then Return False
        dati.Tables("registrazioni").Rows.Add(email.Trim, password, tipo_utente, codice_fiscale, partita_iva, ragione_sociale, nome, cognome, indirizzo, cap, provincia, comune, telefono, cellulare)
        Salva()
        Return True
    End Function

    '--------------------------------------------------------------------- veicoli
    Public Function GetMarca(value As Integer, utente As String, password As String) As DataSet Implements IService.GetMarca
        Controlla(utente, password)
        Return Risposta("marche", Uguale("id", value), "nome", "id", "nome")
    End Function

    Public Function GetModelli(value As Integer, utente As String, password As String) As DataSet Implements IService.GetModelli
        Controlla(utente, password)
        Return Risposta("modelli", Uguale("id_marca", value), "nome", "id", "nome")
    End Function

    Public Function GetMotorizzazioni(value As Integer, utente As String, password As String) As DataSet Implements IService.GetMotorizzazioni
        Controlla(utente, password)
        Return Risposta("motorizzazioni", Uguale("id_modello", value), "nome", "id", "nome")
    End Function

    Public Function GetCodiceMotore(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, utente As String, password As String) As DataSet Implements IService.GetCodiceMotore
        Controlla(utente, password)
        Return Risposta("codici_motore", Uguale("id_marca", id_marca) & " and " & Uguale("id_modello", id_modello) & " and " & Uguale("id_motorizzazione", id_motorizzazione), "nome", "id", "nome")
    End Function

    Public Function GetSistema(utente As String, password As String) As DataSet Implements IService.GetSistema
        Controlla(utente, password)
        Return Risposta("sistemi", "", "", "id", "nome", "padre")
    End Function

    Public Function GetImpianti(value As Integer, utente As String, password As String) As DataSet Implements IService.GetImpianti
        Controlla(utente, password)
        Return Risposta("impianti", "id_codicemotore=" & value, "nome", "id", "nome")
    End Function

    Public Function GetImpianti_codicemotoresistema(codice_motore As String, impianto As String, utente As String, password As String) As DataSet Implements IService.GetImpianti_codicemotoresistema
        Controlla(utente, password)
        Return Risposta("impianti", "id_codicemotore=" & Intero(codice_motore) & " and " & Uguale("id_sistema", impianto), "nome", "id", "nome")
    End Function

    ' The vehicles an instrument can diagnose: those with a plant it has a configuration for.
    Private Shared Function CodiciStrumento(id_strumento As String) As String
        Return Tra("id", "codici_motore", "id", Tra("id", "impianti", "id_codicemotore", Tra("id", "impianti_strumento", "id_impianto", "id_strumento=" & Intero(id_strumento))))
    End Function

    Private Shared Function TraStrumento(colonna As String, id_strumento As String) As String
        Return Tra("id", "codici_motore", colonna, CodiciStrumento(id_strumento))
    End Function

    Public Function GetMarca_funzioni_strumento(value As Integer, utente As String, password As String, id_Strumento As String) As DataSet Implements IService.GetMarca_funzioni_strumento
        Controlla(utente, password)
        Return Risposta("marche", Uguale("id", value) & " and " & TraStrumento("id_marca", id_Strumento), "nome", "id", "nome")
    End Function

    Public Function GetModelli_funzioni_strumento(value As Integer, utente As String, password As String, id_strumento As String) As DataSet Implements IService.GetModelli_funzioni_strumento
        Controlla(utente, password)
        Return Risposta("modelli", Uguale("id_marca", value) & " and " & TraStrumento("id_modello", id_strumento), "nome", "id", "nome")
    End Function

    Public Function GetMotorizzazioni_funzioni_strumento(value As Integer, utente As String, password As String, id_Strumento As String) As DataSet Implements IService.GetMotorizzazioni_funzioni_strumento
        Controlla(utente, password)
        Return Risposta("motorizzazioni", Uguale("id_modello", value) & " and " & TraStrumento("id_motorizzazione", id_Strumento), "nome", "id", "nome")
    End Function

    Public Function GetCodiceMotore_funzioni_strumento(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, utente As String, password As String, id_strumento As String) As DataSet Implements IService.GetCodiceMotore_funzioni_strumento
        Controlla(utente, password)
        Return Risposta("codici_motore", Uguale("id_marca", id_marca) & " and " & Uguale("id_modello", id_modello) & " and " & Uguale("id_motorizzazione", id_motorizzazione) & " and " & CodiciStrumento(id_strumento), "nome", "id", "nome")
    End Function

    Public Function GetSistema_codicemotore_funzioni_strumento(value As Integer, utente As String, password As String, id_Strumento As String) As DataSet Implements IService.GetSistema_codicemotore_funzioni_strumento
        Controlla(utente, password)
        Return Risposta("sistemi", Tra("id", "impianti", "id_sistema", "id_codicemotore=" & value & " and " & Tra("id", "impianti_strumento", "id_impianto", "id_strumento=" & Intero(id_Strumento))), "nome", "id", "nome", "padre")
    End Function

    Public Function GetImpianti_codicemotoresistema_funzioni(codice_motore As String, impianto As String, utente As String, password As String) As DataSet Implements IService.GetImpianti_codicemotoresistema_funzioni
        Controlla(utente, password)
        Return Risposta("impianti", "id_codicemotore=" & Intero(codice_motore) & " and " & Uguale("id_sistema", impianto) & " and " & Tra("id", "impianti_strumento", "id_impianto", "1=1"), "nome", "id", "nome")
    End Function

    '--------------------------------------------------------------------- schede
    Public Function GetCategoriabancadati(utente As String, password As String) As DataSet Implements IService.GetCategoriabancadati
        Controlla(utente, password)
        Return Risposta("categorie_bancadati", "", "", "id", "nome", "padre")
    End Function

    Private Shared Function Veicolo(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_sistema As Integer, id_impianto As Integer) As String
        Return Uguale("id_marca", id_marca) & " and " & Uguale("id_modello", id_modello) & " and " & Uguale("id_motorizzazione", id_motorizzazione) & " and " & Uguale("id_codicemotore", id_codicemotore) & " and " & Uguale("id_sistema", id_sistema) & " and " & Uguale("id_impianto", id_impianto)
    End Function

    Public Function GetBancadati(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_categoria As Integer, id_sistema As Integer, id_impianto As Integer, utente As String, password As String) As DataSet Implements IService.GetBancadati
        Controlla(utente, password)
        Return Risposta("schede_bancadati", Veicolo(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto) & " and " & Uguale("id_categoria", id_categoria), "nome", "id", "nome")
    End Function

    Public Function GetAnomalie(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_sistema As Integer, id_impianto As Integer, utente As String, password As String) As DataSet Implements IService.GetAnomalie
        Controlla(utente, password)
        Return Risposta("anomalie", Veicolo(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto), "nome", "id", "nome")
    End Function

    Public Function Getpermessoletturascheda(user_id As String, tipo_scheda As Integer, id_scheda As String, utente As String, password As String) As Boolean Implements IService.Getpermessoletturascheda
        Controlla(utente, password)
        Return dati.Tables("permessi_schede").Select("id_utente=" & Letterale(user_id) & " and tipo_scheda=" & tipo_scheda & " and id_scheda=" & Intero(id_scheda)).Length > 0
    End Function

    Public Function Getschedaanomalia(value As Integer, utente As String, password As String) As DataSet Implements IService.Getschedaanomalia
        Controlla(utente, password)
        Return Risposta("anomalie", "id=" & value, "", "id", "nome", "codice_errore", "descrizione_breve", "descrizione", "soluzione_testo", "attivo", "attivo_utenti")
    End Function

    Public Function Getschedabancadati(value As Integer, utente As String, password As String) As DataSet Implements IService.Getschedabancadati
        Controlla(utente, password)
        Return Risposta("schede_bancadati", "id=" & value, "", "id", "nome", "descrizione_breve", "descrizione", "attivo", "attivo_utenti", "galleria")
    End Function

    Public Function GetAllegati(utente As String, password As String, tipo_scheda As String, id_scheda As String) As DataSet Implements IService.GetAllegati
        Controlla(utente, password)
        Dim ds As DataSet = Risposta("allegati", "tipo_scheda=" & Letterale(tipo_scheda) & " and id_scheda=" & Intero(id_scheda), "file_nomefile", "id", "file_nomefile")
        ' The sheet's id under the column of its kind, 0 under the other.
        ds.Tables(0).Columns.Add("bancadati", GetType(Integer)).DefaultValue = 0
        ds.Tables(0).Columns.Add("anomalia", GetType(Integer)).DefaultValue = 0
        For Each r As DataRow In ds.Tables(0).Rows
            r(If(tipo_scheda = "BANCADATI", "bancadati", "anomalia")) = Intero(id_scheda)
        Next
        Return ds
    End Function

    Public Function GetGalleria(utente As String, password As String, tipo_scheda As String, id_scheda As String) As DataSet Implements IService.GetGalleria
        Controlla(utente, password)
        Return Risposta("galleria", "tipo_scheda=" & Letterale(tipo_scheda) & " and id_scheda=" & Intero(id_scheda), "id", "id", "path", "nome_file")
    End Function

    Public Function inviaticket(id_marca As Integer, id_modello As Integer, id_motorizzazione As Integer, id_codicemotore As Integer, id_sistema As Integer, id_impianto As Integer, telaio As String, anno As String, sistema As String, diagno As String, nome_file As String, file As Byte(), codici_erorre As String, descrizioen As String, user_id As String, targa As String, km_tot As String, centralina_errore As String, diagnosi_utilizzata As String, utente As String, password As String) As Boolean Implements IService.inviaticket
        Controlla(utente, password)
        Dim tickets As DataTable = dati.Tables("tickets")
        Dim id As Integer = tickets.Rows.Count + 1
        tickets.Rows.Add(id, id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, telaio, anno, sistema, diagno, nome_file, codici_erorre, descrizioen, user_id, targa, km_tot, centralina_errore, diagnosi_utilizzata, utente)
        If Not IsNothing(file) AndAlso Not String.IsNullOrEmpty(nome_file) Then
            System.IO.File.WriteAllBytes(Path.Combine(cartella_stato, "ticket_" & id & "_" & Path.GetFileName(nome_file)), file)
        End If
        Salva()
        Return True
    End Function

    '--------------------------------------------------------------------- strumenti
    Public Function GetStrumenti(utente As String, password As String) As DataSet Implements IService.GetStrumenti
        Controlla(utente, password)
        Dim ds = Risposta("strumenti", Tra("id_strumento", "strumenti_utente", "id_strumento", "user_id=" & Letterale(utente)), "id_strumento", "id_strumento", "nome", "attiva_calcolo", "forza_porta", "seriale_nomeporta", "seriale_velocita", "attivo_tds_debug", "disattiva_checkacquisto")
        ' The purchase checks stay on, whatever the data holds (as no function comes back bought).
        For Each r As DataRow In ds.Tables(0).Rows
            r("disattiva_checkacquisto") = False
        Next
        Return ds
    End Function

    ' The licence server is not rebuilt: every instrument is refused.
    Public Function Check_licenza(utente As String, password As String, id_strumento As String, seriale As String, cpu_id As String, ip_locale As String, hostname As String) As DataSet Implements IService.Check_licenza
        Controlla(utente, password)
        Dim dt As New DataTable("licenza")
        dt.Columns.Add("licenziato", GetType(Boolean))
        dt.Rows.Add(False)
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    Public Function GetConnettore(utente As String, password As String, id_strumento As String, id_impianto As String) As DataSet Implements IService.GetConnettore
        Controlla(utente, password)
        Return Risposta("connettori", "id_strumento=" & Intero(id_strumento) & " and id_impianto=" & Intero(id_impianto), "id", "id", "nome", "descrizione")
    End Function

    ' The configuration of an instrument for a plant, from configurazioni/strumento_<id>_impianto_<id>.xml;
    ' every function comes back not bought.
    Public Function Getconfigurazionestrumento(id_impianto As String, id_marca As String, id_modello As String, id_motorizzazione As String, id_codicemotore As String, id_strumento As String, utente As String, password As String) As DataSet Implements IService.Getconfigurazionestrumento
        Controlla(utente, password)
        Dim ds As New DataSet("configurazione")
        Dim nome As String = Path.Combine(cartella_dati, "configurazioni", "strumento_" & Intero(id_strumento) & "_impianto_" & Intero(id_impianto) & ".xml")
        If File.Exists(nome) Then ds.ReadXml(nome, XmlReadMode.ReadSchema)
        If ds.Tables.Contains("funzioni_base") Then
            For Each r As DataRow In ds.Tables("funzioni_base").Rows
                r("acquistata") = False
            Next
        End If
        Return ds
    End Function

    '--------------------------------------------------------------------- pannello utente
    Public Function Getpannelloutente_Datianagrafici(utente As String, password As String) As DataSet Implements IService.Getpannelloutente_Datianagrafici
        Controlla(utente, password)
        Return Risposta("utenti", "user_id=" & Letterale(utente), "", "ragione_sociale", "piva", "cf_piva", "email", "nome", "cognome", "indirizzo", "cap", "telefono", "cellulare")
    End Function

    Public Function Getpannelloutente_fatture(utente As String, password As String) As DataSet Implements IService.Getpannelloutente_fatture
        Controlla(utente, password)
        Return Risposta("fatture", "user_id=" & Letterale(utente), "data_ordine desc", "numero_fattura", "id", "data_ordine", "Totale")
    End Function

    Public Function Getpannelloutente_ordini(utente As String, password As String) As DataSet Implements IService.Getpannelloutente_ordini
        Controlla(utente, password)
        Return Risposta("ordini", "user_id=" & Letterale(utente), "data_ordine desc", "numero_fattura", "id", "data_ordine", "Totale")
    End Function

    Public Function Getpannelloutente_coupon(utente As String, password As String) As DataSet Implements IService.Getpannelloutente_coupon
        Controlla(utente, password)
        Return Risposta("coupon", "user_id=" & Letterale(utente), "", "Codice", "Descrizione", "data_utilizzo")
    End Function

    Public Function Getpannelloutente_servizi(utente As String, password As String) As DataSet Implements IService.Getpannelloutente_servizi
        Controlla(utente, password)
        Return Risposta("servizi", "user_id=" & Letterale(utente), "data_acquisto", "prodotto", "data_acquisto", "data_inizio", "data_scadenza")
    End Function

    Public Function Getpannelloutente_strumenti(utente As String, password As String) As DataSet Implements IService.Getpannelloutente_strumenti
        Controlla(utente, password)
        Dim ds As DataSet = Risposta("strumenti_utente", "user_id=" & Letterale(utente), "id_strumento", "id_strumento", "descrizione")
        Dim dt As DataTable = ds.Tables(0)
        dt.Columns.Add("nome_strumento").SetOrdinal(0)
        For Each r As DataRow In dt.Rows
            r("nome_strumento") = dati.Tables("strumenti").Select("id_strumento=" & r("id_strumento"))(0)("nome")
        Next
        Return ds
    End Function

    Public Function Getpannelloutente_cambiopw(utente As String, password As String, new_password As String) As Boolean Implements IService.Getpannelloutente_cambiopw
        Controlla(utente, password)
        TrovaUtente(utente, password)("password") = new_password
        Salva()
        Return True
    End Function

    '--------------------------------------------------------------------- prodotti
    Public Function Get_carrello_categorieprodotti(utente As String, password As String) As DataSet Implements IService.Get_carrello_categorieprodotti
        Controlla(utente, password)
        Return Risposta("categorie_prodotti", "", "nome", "id", "nome", "padre")
    End Function

    Public Function Get_carrello_prodotti(utente As String, password As String, id_categoria As String) As DataSet Implements IService.Get_carrello_prodotti
        Controlla(utente, password)
        Return Risposta("prodotti", "id_categoria=" & Intero(id_categoria), "titolo", "titolo", "codice_prodotto", "prezzo", "id")
    End Function
End Class

Module Avvio

    ' Usage: servizio.exe DATA_FOLDER STATE_FOLDER APP_CONFIG. The service address and the web
    ' proxy address are read from the program's App.config.
    Sub Main(args As String())
        Servizio.cartella_dati = args(0)
        Servizio.cartella_stato = args(1)
        Directory.CreateDirectory(Servizio.cartella_stato)
        Servizio.Carica()

        Dim config As New Xml.XmlDocument
        config.Load(args(2))
        Dim indirizzo As String = config.SelectSingleNode("//system.serviceModel/client/endpoint/@address").Value
        Dim proxy As New Uri(config.SelectSingleNode("//system.net/defaultProxy/proxy/@proxyaddress").Value)

        Dim binding As New BasicHttpBinding
        binding.MaxReceivedMessageSize = Integer.MaxValue
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        Dim host As New ServiceHost(GetType(Servizio))
        host.AddServiceEndpoint(GetType(IService), binding, indirizzo)
        host.Open()

        ' The listener binds only to the loopback address and uses just the port of the configured
        ' proxy address, ignoring its host part; a real proxy at that address accepts connections
        ' on the host it names.
        Dim ascolto As New TcpListener(IPAddress.Loopback, proxy.Port)
        ascolto.Start()
        File.WriteAllText(Path.Combine(Servizio.cartella_stato, "servizio.pid"), Process.GetCurrentProcess.Id.ToString)
        Console.WriteLine("servizio pronto su " & indirizzo)
        Do
            Dim cliente As TcpClient = ascolto.AcceptTcpClient()
            Try
                Scarica(cliente)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            cliente.Close()
        Loop
    End Sub

    ' The proxy request "GET http://service.example/download.ashx?id=..&tipo=..&id_cliente=..&password=.."
    ' gets the stored attachment, when the credentials are right.
    Private Sub Scarica(cliente As TcpClient)
        Dim flusso As NetworkStream = cliente.GetStream
        Dim lettore As New StreamReader(flusso)
        Dim richiesta As String() = lettore.ReadLine().Split(" "c)
        Do While lettore.ReadLine() <> ""
        Loop
        Dim indirizzo As New Uri(richiesta(1))
        Dim parametri = Web.HttpUtility.ParseQueryString(indirizzo.Query)
        Dim contenuto As Byte() = Nothing
        ' Unlike a real proxy, this code never forwards the request to the host it names and
        ' builds the reply itself. A 404 with an empty body comes back for any path other than
        ' download.ashx, for an id_cliente and password pair not found in utenti, and for an id
        ' with no attachment row of that kind.
        If indirizzo.AbsolutePath.EndsWith("/download.ashx") AndAlso Not IsNothing(Servizio.dati.Tables("utenti").Select("user_id='" & parametri("id_cliente").Replace("'", "''") & "' and password='" & parametri("password").Replace("'", "''") & "'").FirstOrDefault) Then
            Dim tipo As String = If(parametri("tipo") = "BANCADATI", "BANCADATI", "ANOMALIE")
            Dim riga As DataRow = Servizio.dati.Tables("allegati").Select("id=" & CLng(Val(parametri("id"))) & " and tipo_scheda='" & tipo & "'").FirstOrDefault
            If Not IsNothing(riga) Then contenuto = File.ReadAllBytes(Path.Combine(Servizio.cartella_dati, "allegati", Path.GetFileName(CStr(riga("file_nomefile")))))
        End If
        Dim testa As String = If(IsNothing(contenuto), "HTTP/1.0 404 Not Found", "HTTP/1.0 200 OK") & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf & "Content-Length: " & If(IsNothing(contenuto), 0, contenuto.Length) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
        Dim byte_testa As Byte() = Text.Encoding.ASCII.GetBytes(testa)
        flusso.Write(byte_testa, 0, byte_testa.Length)
        If Not IsNothing(contenuto) Then flusso.Write(contenuto, 0, contenuto.Length)
        flusso.Flush()
    End Sub
End Module
