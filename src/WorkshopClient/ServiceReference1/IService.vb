' Declares the contract a WCF client uses to call a remote SOAP service: each function is a
' synchronous request-reply operation whose Action string the service matches to dispatch the
' request, and whose ReplyAction the reply carries. Callers go through a channel or proxy that
' implements this interface; it serializes the arguments by parameter name, sends them, and blocks
' until the reply, a fault or a timeout. Most operations pass the utente and password credentials
' as ordinary parameters on every call, but where they sit in the parameter list varies. Apart
' from GetDataUsingDataContract, every operation returns a DataSet, a Boolean or a String.
Namespace Global.WorkshopClient.ServiceReference1
    
    ''' <summary>
    ''' ConfigurationName is the name an endpoint's contract attribute in the application
    ''' configuration must use to find this contract. Renaming the interface leaves configuration
    ''' working, but changing this string needs a matching configuration change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServiceReference1.IService")>  _
    Public Interface IService
        
        ''' <summary>
        ''' WCF sends the method name as the request wrapper element and each parameter name as a
        ''' child element by default. Renaming a method or a parameter therefore breaks the exchange
        ''' with the service even though the project still compiles. The Action string must also
        ''' match the service's exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetData", ReplyAction:="http://tempuri.org/IService/GetDataResponse")>  _
        Function GetData(ByVal value As Integer, ByVal utente As String, ByVal password As String) As String
        
        ''' <summary>
        ''' This is the only operation that sends and receives a custom type. CompositeType must
        ''' keep the data contract name, namespace and member names the service uses. Members the
        ''' service does not recognise are dropped on its side.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetDataUsingDataContract", ReplyAction:="http://tempuri.org/IService/GetDataUsingDataContractResponse")>  _
        Function GetDataUsingDataContract(ByVal composite As CompositeType, ByVal utente As String, ByVal password As String) As CompositeType
        
        ''' <summary>
        ''' The returned DataSet crosses the wire as XML, so a large result grows the reply and
        ''' counts against the binding's message size limits. Callers read its tables and columns by
        ''' the names the service puts in it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetTipoVeicolo", ReplyAction:="http://tempuri.org/IService/GetTipoVeicoloResponse")>  _
        Function GetTipoVeicolo(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This call takes no credentials, so it can be made before any user is known. An
        ''' unreachable endpoint surfaces as an exception thrown by the call, not as a False result,
        ''' so callers must catch communication errors as well as test the value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/get_isconnected", ReplyAction:="http://tempuri.org/IService/get_isconnectedResponse")>  _
        Function get_isconnected() As Boolean
        
        ''' <summary>
        ''' value is a bare Integer that is passed by position. Nothing in the contract ties it to a
        ''' particular kind of id, so the number's meaning rests entirely on the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetMarca", ReplyAction:="http://tempuri.org/IService/GetMarcaResponse")>  _
        Function GetMarca(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation has the same shape as GetMarca: one Integer, then the credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetModelli", ReplyAction:="http://tempuri.org/IService/GetModelliResponse")>  _
        Function GetModelli(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation has the same shape as GetMarca and GetModelli.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetMotorizzazioni", ReplyAction:="http://tempuri.org/IService/GetMotorizzazioniResponse")>  _
        Function GetMotorizzazioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' All three ids are Integers passed by position. Swapping two of them still compiles but
        ''' sends the wrong values, which the service can only reject or answer with other data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetCodiceMotore", ReplyAction:="http://tempuri.org/IService/GetCodiceMotoreResponse")>  _
        Function GetCodiceMotore(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation takes only the credentials and has no filter argument.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetSistema", ReplyAction:="http://tempuri.org/IService/GetSistemaResponse")>  _
        Function GetSistema(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' One Integer filter comes before the credentials, as in the GetMarca pattern.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetSistema_codicemotore", ReplyAction:="http://tempuri.org/IService/GetSistema_codicemotoreResponse")>  _
        Function GetSistema_codicemotore(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation has the same one-Integer-plus-credentials shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetImpianti", ReplyAction:="http://tempuri.org/IService/GetImpiantiResponse")>  _
        Function GetImpianti(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Unlike the Integer-keyed lookups, this one filters by codice_motore and impianto as
        ''' Strings. Both are Strings, so their order is easy to reverse without a compile error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetImpianti_codicemotoresistema", ReplyAction:="http://tempuri.org/IService/GetImpianti_codicemotoresistemaResponse")>  _
        Function GetImpianti_codicemotoresistema(ByVal codice_motore As String, ByVal impianto As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Each _funzioni operation repeats the parameter list of the base operation it follows,
        ''' and only the Action differs. Calling the wrong one compiles cleanly and returns a
        ''' different DataSet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetTipoVeicolo_funzioni", ReplyAction:="http://tempuri.org/IService/GetTipoVeicolo_funzioniResponse")>  _
        Function GetTipoVeicolo_funzioni(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This is the _funzioni counterpart of GetMarca, with identical parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetMarca_funzioni", ReplyAction:="http://tempuri.org/IService/GetMarca_funzioniResponse")>  _
        Function GetMarca_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Each _strumento variant adds an instrument id as a String after the credentials. The
        ''' capital S in id_Strumento here, and lowercase id_strumento elsewhere, become different
        ''' XML element names, so they must stay exactly as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetMarca_funzioni_strumento", ReplyAction:="http://tempuri.org/IService/GetMarca_funzioni_strumentoResponse")>  _
        Function GetMarca_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_Strumento As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This is the _funzioni counterpart of GetModelli.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetModelli_funzioni", ReplyAction:="http://tempuri.org/IService/GetModelli_funzioniResponse")>  _
        Function GetModelli_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Here the parameter is spelled id_strumento, lowercase, unlike
        ''' GetMarca_funzioni_strumento. The name is case-sensitive on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetModelli_funzioni_strumento", ReplyAction:="http://tempuri.org/IService/GetModelli_funzioni_strumentoResponse")>  _
        Function GetModelli_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_strumento As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This is the _funzioni counterpart of GetMotorizzazioni.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetMotorizzazioni_funzioni", ReplyAction:="http://tempuri.org/IService/GetMotorizzazioni_funzioniResponse")>  _
        Function GetMotorizzazioni_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This variant uses the capitalised id_Strumento spelling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetMotorizzazioni_funzioni_strumento", ReplyAction:="http://tempuri.org/IService/GetMotorizzazioni_funzioni_strumentoResponse")>  _
        Function GetMotorizzazioni_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_Strumento As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This takes the same three positional Integer ids as GetCodiceMotore, with the same risk
        ''' of silently swapped arguments.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetCodiceMotore_funzioni", ReplyAction:="http://tempuri.org/IService/GetCodiceMotore_funzioniResponse")>  _
        Function GetCodiceMotore_funzioni(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Six parameters: the three Integer ids, then utente and password, then id_strumento last.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetCodiceMotore_funzioni_strumento", ReplyAction:="http://tempuri.org/IService/GetCodiceMotore_funzioni_strumentoResponse")>  _
        Function GetCodiceMotore_funzioni_strumento(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal utente As String, ByVal password As String, ByVal id_strumento As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This is the _funzioni counterpart of GetSistema and takes only the credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetSistema_funzioni", ReplyAction:="http://tempuri.org/IService/GetSistema_funzioniResponse")>  _
        Function GetSistema_funzioni(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This is the _funzioni counterpart of GetSistema_codicemotore.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetSistema_codicemotore_funzioni", ReplyAction:="http://tempuri.org/IService/GetSistema_codicemotore_funzioniResponse")>  _
        Function GetSistema_codicemotore_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This variant takes id_Strumento, capitalised, after the credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetSistema_codicemotore_funzioni_strumento", ReplyAction:="http://tempuri.org/IService/GetSistema_codicemotore_funzioni_strumentoResponse")>  _
        Function GetSistema_codicemotore_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_Strumento As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This is the _funzioni counterpart of GetImpianti.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetImpianti_funzioni", ReplyAction:="http://tempuri.org/IService/GetImpianti_funzioniResponse")>  _
        Function GetImpianti_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This takes the same two String filters as GetImpianti_codicemotoresistema, in the same
        ''' order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetImpianti_codicemotoresistema_funzioni", ReplyAction:="http://tempuri.org/IService/GetImpianti_codicemotoresistema_funzioniResponse")>  _
        Function GetImpianti_codicemotoresistema_funzioni(ByVal codice_motore As String, ByVal impianto As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Six Integer ids in a fixed order (marca, modello, motorizzazione, codicemotore, sistema,
        ''' impianto) come first, followed by pagina as a String and then the credentials. Named
        ''' arguments at call sites keep the ids from shifting.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetFunzioni", ReplyAction:="http://tempuri.org/IService/GetFunzioniResponse")>  _
        Function GetFunzioni(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal pagina As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation follows the single-Integer-plus-credentials pattern.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/DatiFunzione", ReplyAction:="http://tempuri.org/IService/DatiFunzioneResponse")>  _
        Function DatiFunzione(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation follows the same pattern as DatiFunzione.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getschedabancadati", ReplyAction:="http://tempuri.org/IService/GetschedabancadatiResponse")>  _
        Function Getschedabancadati(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation has the same shape as Getschedabancadati.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getschedaanomalia", ReplyAction:="http://tempuri.org/IService/GetschedaanomaliaResponse")>  _
        Function Getschedaanomalia(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation has the same shape as Getschedaanomalia.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getsoluzioneanomalia", ReplyAction:="http://tempuri.org/IService/GetsoluzioneanomaliaResponse")>  _
        Function Getsoluzioneanomalia(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This credential check takes user_id and password with no utente parameter. Only a
        ''' Boolean comes back, so a refusal carries no reason.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/verificautente", ReplyAction:="http://tempuri.org/IService/verificautenteResponse")>  _
        Function verificautente(ByVal user_id As String, ByVal password As String) As Boolean
        
        ''' <summary>
        ''' This operation has twenty positional parameters, with long runs of Strings and Integers.
        ''' A misplaced argument compiles silently, which is why named arguments are safer here.
        ''' user_id and utente are separate parameters and both are sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/invia_richiesta_bancadati", ReplyAction:="http://tempuri.org/IService/invia_richiesta_bancadatiResponse")>  _
        Function invia_richiesta_bancadati(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_impianto As Integer, ByVal telaio As String, ByVal anno As String, ByVal targa As String, ByVal km As String, ByVal richiesta As String, ByVal nome_marca As String, ByVal nome_modello As String, ByVal nome_motorizzazione As String, ByVal codice_motore As String, ByVal impianto As String, ByVal user_id As String, ByVal categoria As String, ByVal categoria_id As Integer, ByVal utente As String, ByVal password As String) As Boolean
        
        ''' <summary>
        ''' This takes a user_id in addition to the utente and password credentials and returns a
        ''' single String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/nome_cliente", ReplyAction:="http://tempuri.org/IService/nome_clienteResponse")>  _
        Function nome_cliente(ByVal user_id As String, ByVal utente As String, ByVal password As String) As String
        
        ''' <summary>
        ''' There are twenty-one parameters. The whole file byte array goes inline in one message,
        ''' so its size is bounded by the configured binding's maximum message size and reader
        ''' quotas. codici_erorre and descrizioen are the element names the service expects and must
        ''' be kept as spelled.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/inviaticket", ReplyAction:="http://tempuri.org/IService/inviaticketResponse")>  _
        Function inviaticket(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal telaio As String, ByVal anno As String, ByVal sistema As String, ByVal diagno As String, ByVal nome_file As String, ByVal file() As Byte, ByVal codici_erorre As String, ByVal descrizioen As String, ByVal user_id As String, ByVal targa As String, ByVal km_tot As String, ByVal centralina_errore As String, ByVal diagnosi_utilizzata As String, ByVal utente As String, ByVal password As String) As Boolean
        
        ''' <summary>
        ''' This mirrors inviaticket but replaces the byte array with dt_files as a DataTable. A
        ''' DataTable with no TableName cannot be serialized and throws before anything is sent, so
        ''' callers must set one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/inviaticket_Dtfiles", ReplyAction:="http://tempuri.org/IService/inviaticket_DtfilesResponse")>  _
        Function inviaticket_Dtfiles(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal telaio As String, ByVal anno As String, ByVal sistema As String, ByVal diagno As String, ByVal nome_file As String, ByVal dt_files As System.Data.DataTable, ByVal codici_erorre As String, ByVal descrizioen As String, ByVal user_id As String, ByVal targa As String, ByVal km_tot As String, ByVal centralina_errore As String, ByVal diagnosi_utilizzata As String, ByVal utente As String, ByVal password As String) As Boolean
        
        ''' <summary>
        ''' Seven Integer ids, with id_categoria in fifth place between id_codicemotore and
        ''' id_sistema. Reusing an argument list built for GetAnomalie shifts every later id by one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetBancadati", ReplyAction:="http://tempuri.org/IService/GetBancadatiResponse")>  _
        Function GetBancadati(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_categoria As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation takes six Integer ids in the same order as GetFunzioni, with no
        ''' id_categoria.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetAnomalie", ReplyAction:="http://tempuri.org/IService/GetAnomalieResponse")>  _
        Function GetAnomalie(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' id_impianto is an Integer here, while GetConnettore and Getconfigurazionestrumento take
        ''' an id_impianto String. Callers convert accordingly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpaginestrumento", ReplyAction:="http://tempuri.org/IService/GetpaginestrumentoResponse")>  _
        Function Getpaginestrumento(ByVal id_impianto As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Here tipo_scheda is an Integer and id_scheda a String. GetAllegati and GetGalleria take
        ''' tipo_scheda as a String, so the same value needs different conversions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpermessoletturascheda", ReplyAction:="http://tempuri.org/IService/GetpermessoletturaschedaResponse")>  _
        Function Getpermessoletturascheda(ByVal user_id As String, ByVal tipo_scheda As Integer, ByVal id_scheda As String, ByVal utente As String, ByVal password As String) As Boolean
        
        ''' <summary>
        ''' This has the same user_id-plus-credentials shape as nome_cliente and also returns a
        ''' String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getidutente", ReplyAction:="http://tempuri.org/IService/GetidutenteResponse")>  _
        Function Getidutente(ByVal user_id As String, ByVal utente As String, ByVal password As String) As String
        
        ''' <summary>
        ''' This takes id_scheda as a String and tipo as an Integer, then the credentials, and
        ''' returns one String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetUrl", ReplyAction:="http://tempuri.org/IService/GetUrlResponse")>  _
        Function GetUrl(ByVal id_scheda As String, ByVal tipo As Integer, ByVal utente As String, ByVal password As String) As String
        
        ''' <summary>
        ''' This operation takes only the credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetCategoriabancadati", ReplyAction:="http://tempuri.org/IService/GetCategoriabancadatiResponse")>  _
        Function GetCategoriabancadati(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation takes only the credentials, like GetCategoriabancadati.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetCategoriasistemi", ReplyAction:="http://tempuri.org/IService/GetCategoriasistemiResponse")>  _
        Function GetCategoriasistemi(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' The credentials come first here, followed by tipo_scheda and id_scheda, both as Strings.
        ''' That order is the reverse of most operations above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetAllegati", ReplyAction:="http://tempuri.org/IService/GetAllegatiResponse")>  _
        Function GetAllegati(ByVal utente As String, ByVal password As String, ByVal tipo_scheda As String, ByVal id_scheda As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This has the same credentials-first shape as GetAllegati.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetGalleria", ReplyAction:="http://tempuri.org/IService/GetGalleriaResponse")>  _
        Function GetGalleria(ByVal utente As String, ByVal password As String, ByVal tipo_scheda As String, ByVal id_scheda As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation has no parameters at all and sends no credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getprovincia", ReplyAction:="http://tempuri.org/IService/GetprovinciaResponse")>  _
        Function Getprovincia() As System.Data.DataSet
        
        ''' <summary>
        ''' The only argument is id_provincia as a String, and no credentials are sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getcomune", ReplyAction:="http://tempuri.org/IService/GetcomuneResponse")>  _
        Function Getcomune(ByVal id_provincia As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This check sends no credentials and returns only a Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Verificaemail", ReplyAction:="http://tempuri.org/IService/VerificaemailResponse")>  _
        Function Verificaemail(ByVal email As String) As Boolean
        
        ''' <summary>
        ''' This has the same credential-free, Boolean-returning shape as Verificaemail.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Checkcf", ReplyAction:="http://tempuri.org/IService/CheckcfResponse")>  _
        Function Checkcf(ByVal codice_fiscale As String) As Boolean
        
        ''' <summary>
        ''' This has the same shape as Checkcf.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Checkpiva", ReplyAction:="http://tempuri.org/IService/CheckpivaResponse")>  _
        Function Checkpiva(ByVal partita_iva As String) As Boolean
        
        ''' <summary>
        ''' The brackets in [password] only escape the identifier, so the element sent is still
        ''' named password. The fourteen parameters are identical to those of invia_registrazione,
        ''' and only the Action tells the two apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/inviaemail", ReplyAction:="http://tempuri.org/IService/inviaemailResponse")>  _
        Function inviaemail(ByVal email As String, ByVal [password] As String, ByVal tipo_utente As String, ByVal codice_fiscale As String, ByVal partita_iva As String, ByVal ragione_sociale As String, ByVal nome As String, ByVal cognome As String, ByVal indirizzo As String, ByVal cap As String, ByVal provincia As String, ByVal comune As String, ByVal telefono As String, ByVal cellulare As String) As Boolean
        
        ''' <summary>
        ''' This takes the same fourteen Strings as inviaemail, in the same order, with no separate
        ''' credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/invia_registrazione", ReplyAction:="http://tempuri.org/IService/invia_registrazioneResponse")>  _
        Function invia_registrazione(ByVal email As String, ByVal [password] As String, ByVal tipo_utente As String, ByVal codice_fiscale As String, ByVal partita_iva As String, ByVal ragione_sociale As String, ByVal nome As String, ByVal cognome As String, ByVal indirizzo As String, ByVal cap As String, ByVal provincia As String, ByVal comune As String, ByVal telefono As String, ByVal cellulare As String) As Boolean
        
        ''' <summary>
        ''' Every id here is a String, although most other operations take these ids as Integers.
        ''' Callers must convert them, and all eight arguments share one type, so positional
        ''' mistakes go unnoticed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getconfigurazionestrumento", ReplyAction:="http://tempuri.org/IService/GetconfigurazionestrumentoResponse")>  _
        Function Getconfigurazionestrumento(ByVal id_impianto As String, ByVal id_marca As String, ByVal id_modello As String, ByVal id_motorizzazione As String, ByVal id_codicemotore As String, ByVal id_strumento As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation takes only the credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetLink_prodotti", ReplyAction:="http://tempuri.org/IService/GetLink_prodottiResponse")>  _
        Function GetLink_prodotti(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This has the same credentials-only shape as GetLink_prodotti.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetStrumenti", ReplyAction:="http://tempuri.org/IService/GetStrumentiResponse")>  _
        Function GetStrumenti(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' The credentials come first, then id_strumento as a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetStrumentiCalcolo", ReplyAction:="http://tempuri.org/IService/GetStrumentiCalcoloResponse")>  _
        Function GetStrumentiCalcolo(ByVal utente As String, ByVal password As String, ByVal id_strumento As String) As System.Data.DataSet
        
        ''' <summary>
        ''' The credentials come first, then id_strumento and id_impianto, both Strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetConnettore", ReplyAction:="http://tempuri.org/IService/GetConnettoreResponse")>  _
        Function GetConnettore(ByVal utente As String, ByVal password As String, ByVal id_strumento As String, ByVal id_impianto As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Seven Strings are passed in a row after the credentials. The result is a DataSet rather
        ''' than a Boolean, so callers read the outcome from its contents.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Check_licenza", ReplyAction:="http://tempuri.org/IService/Check_licenzaResponse")>  _
        Function Check_licenza(ByVal utente As String, ByVal password As String, ByVal id_strumento As String, ByVal seriale As String, ByVal cpu_id As String, ByVal ip_locale As String, ByVal hostname As String) As System.Data.DataSet
        
        ''' <summary>
        ''' The credentials come first, then the code to check. The outcome comes back as a DataSet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Check_codicepromozione", ReplyAction:="http://tempuri.org/IService/Check_codicepromozioneResponse")>  _
        Function Check_codicepromozione(ByVal utente As String, ByVal password As String, ByVal codicepromozione As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Each Getpannelloutente operation takes only utente and password and, except cambiopw,
        ''' returns a DataSet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_Datianagrafici", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_DatianagraficiResponse")>  _
        Function Getpannelloutente_Datianagrafici(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_fatture", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_fattureResponse")>  _
        Function Getpannelloutente_fatture(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' new_password follows the current credentials. Only a Boolean comes back, so callers
        ''' cannot tell why a change was refused.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_cambiopw", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_cambiopwResponse")>  _
        Function Getpannelloutente_cambiopw(ByVal utente As String, ByVal password As String, ByVal new_password As String) As Boolean
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_coupon", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_couponResponse")>  _
        Function Getpannelloutente_coupon(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_servizi", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_serviziResponse")>  _
        Function Getpannelloutente_servizi(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_strumenti", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_strumentiResponse")>  _
        Function Getpannelloutente_strumenti(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_ordini", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_ordiniResponse")>  _
        Function Getpannelloutente_ordini(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_download", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_downloadResponse")>  _
        Function Getpannelloutente_download(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_prodotti", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_prodottiResponse")>  _
        Function Getpannelloutente_prodotti(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This follows the same credentials-only shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_assistenza", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_assistenzaResponse")>  _
        Function Getpannelloutente_assistenza(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This is the last of the credentials-only Getpannelloutente operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Getpannelloutente_formazione", ReplyAction:="http://tempuri.org/IService/Getpannelloutente_formazioneResponse")>  _
        Function Getpannelloutente_formazione(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' This operation takes only the credentials.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Get_carrello_categorieprodotti", ReplyAction:="http://tempuri.org/IService/Get_carrello_categorieprodottiResponse")>  _
        Function Get_carrello_categorieprodotti(ByVal utente As String, ByVal password As String) As System.Data.DataSet
        
        ''' <summary>
        ''' id_categoria is a String here, whereas GetBancadati takes an id_categoria Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Get_carrello_prodotti", ReplyAction:="http://tempuri.org/IService/Get_carrello_prodottiResponse")>  _
        Function Get_carrello_prodotti(ByVal utente As String, ByVal password As String, ByVal id_categoria As String) As System.Data.DataSet
        
    End Interface
    
End Namespace
