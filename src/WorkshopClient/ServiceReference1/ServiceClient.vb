Imports zenrovex
Namespace Global.WorkshopClient.ServiceReference1
    
    ''' <summary>
    ''' Client proxy for the IService contract. It inherits ClientBase(Of IService), which builds
    ''' the WCF channel from configuration or from an explicit binding. It implements IService by
    ''' passing every call straight to MyBase.Channel with the same arguments in the same order.
    ''' DebuggerStepThrough makes the debugger step over these bodies, so stepping lands in caller
    ''' code. No method keeps state of its own: credentials travel as ordinary parameters on each
    ''' call, and results or exceptions come back exactly as the channel produces them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ServiceClient
        Inherits System.ServiceModel.ClientBase(Of WorkshopClient.ServiceReference1.IService)
        Implements WorkshopClient.ServiceReference1.IService
        
        ''' <summary>
        ''' Uses the one client endpoint configured for IService in the application configuration.
        ''' ClientBase throws if no endpoint, or more than one, matches the contract, because it
        ''' cannot choose between them.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the endpoint element whose name equals endpointConfigurationName and takes its
        ''' binding and address from configuration. An unknown name makes ClientBase throw.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Same configured endpoint as the name-only overload, but this string replaces the
        ''' configured address. Binding and behaviors still come from configuration, and the string
        ''' must be a valid absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Like the string overload, but the address is already built as an EndpointAddress, which
        ''' can also carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration: binding and address are supplied in code, so message size
        ''' limits, timeouts and security come only from the binding object passed here.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The first access to Channel creates the channel and opens it if it is still closed. The
        ''' call then blocks until the reply arrives or the binding's send timeout runs out.
        ''' Communication and fault exceptions are not caught here and reach the caller. Once this
        ''' client's state turns Faulted, later calls fail, so callers need a new ServiceClient.
        ''' </summary>
        Public Function GetData(ByVal value As Integer, ByVal utente As String, ByVal password As String) As String Implements WorkshopClient.ServiceReference1.IService.GetData
            Return MyBase.Channel.GetData(value, utente, password)
        End Function
        
        ''' <summary>
        ''' The CompositeType argument is serialized into the request. The returned CompositeType is
        ''' a new object rebuilt from the reply, so changes the service makes never show up in the
        ''' instance passed in.
        ''' </summary>
        Public Function GetDataUsingDataContract(ByVal composite As WorkshopClient.ServiceReference1.CompositeType, ByVal utente As String, ByVal password As String) As WorkshopClient.ServiceReference1.CompositeType Implements WorkshopClient.ServiceReference1.IService.GetDataUsingDataContract
            Return MyBase.Channel.GetDataUsingDataContract(composite, utente, password)
        End Function
        
        ''' <summary>
        ''' Takes credentials only. The DataSet arrives as serialized XML and is rebuilt on the
        ''' client, so it is detached from any server data source, and editing it changes nothing
        ''' remotely.
        ''' </summary>
        Public Function GetTipoVeicolo(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetTipoVeicolo
            Return MyBase.Channel.GetTipoVeicolo(utente, password)
        End Function
        
        ''' <summary>
        ''' Not a cached flag: every read makes a synchronous round trip through the channel.
        ''' Reading it in a loop or on a UI thread costs one service call each time, and a broken
        ''' connection shows up as an exception rather than as False.
        ''' </summary>
        Public ReadOnly Property isconnected() As Boolean
            Get
                Return MyBase.Channel.get_isconnected
            End Get
        End Property
        
        ''' <summary>
        ''' Private explicit implementation of the contract's get_isconnected member. It goes
        ''' through the public property, so code holding this object as IService reaches the same
        ''' remote call.
        ''' </summary>
        Private Function IService_get_isconnected() As Boolean Implements WorkshopClient.ServiceReference1.IService.get_isconnected
            Return isconnected
        End Function
        
        ''' <summary>
        ''' Integer value plus the utente and password pair, forwarded unchanged. The same shape
        ''' repeats in most single-key queries below. Nothing here checks that value is positive or
        ''' exists on the service side.
        ''' </summary>
        Public Function GetMarca(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetMarca
            Return MyBase.Channel.GetMarca(value, utente, password)
        End Function
        
        Public Function GetModelli(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetModelli
            Return MyBase.Channel.GetModelli(value, utente, password)
        End Function
        
        Public Function GetMotorizzazioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetMotorizzazioni
            Return MyBase.Channel.GetMotorizzazioni(value, utente, password)
        End Function
        
        ''' <summary>
        ''' Three integer keys are passed by position. Since all are Integer, swapping id_modello
        ''' and id_motorizzazione still compiles and only yields a different query on the service.
        ''' </summary>
        Public Function GetCodiceMotore(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetCodiceMotore
            Return MyBase.Channel.GetCodiceMotore(id_marca, id_modello, id_motorizzazione, utente, password)
        End Function
        
        ''' <summary>
        ''' Takes credentials only, like GetTipoVeicolo. No parameter narrows the result, so the
        ''' whole set the service returns arrives in one reply and counts against the binding's
        ''' message size limit.
        ''' </summary>
        Public Function GetSistema(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetSistema
            Return MyBase.Channel.GetSistema(utente, password)
        End Function
        
        Public Function GetSistema_codicemotore(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetSistema_codicemotore
            Return MyBase.Channel.GetSistema_codicemotore(value, utente, password)
        End Function
        
        Public Function GetImpianti(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetImpianti
            Return MyBase.Channel.GetImpianti(value, utente, password)
        End Function
        
        ''' <summary>
        ''' Unlike the integer-keyed queries, both keys here are strings, and they come before the
        ''' credentials, which are strings too, so a shifted argument compiles silently.
        ''' </summary>
        Public Function GetImpianti_codicemotoresistema(ByVal codice_motore As String, ByVal impianto As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetImpianti_codicemotoresistema
            Return MyBase.Channel.GetImpianti_codicemotoresistema(codice_motore, impianto, utente, password)
        End Function
        
        ''' <summary>
        ''' The _funzioni operations mirror the plain ones above with the same parameter lists. Each
        ''' is still a separate service operation, so the result of one is never reused for the
        ''' other.
        ''' </summary>
        Public Function GetTipoVeicolo_funzioni(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetTipoVeicolo_funzioni
            Return MyBase.Channel.GetTipoVeicolo_funzioni(utente, password)
        End Function
        
        Public Function GetMarca_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetMarca_funzioni
            Return MyBase.Channel.GetMarca_funzioni(value, utente, password)
        End Function
        
        ''' <summary>
        ''' Here id_Strumento comes after utente and password, not before them as the keys do. All
        ''' three trailing arguments are strings, so a shifted argument still compiles. The other
        ''' _strumento variants below use the same layout.
        ''' </summary>
        Public Function GetMarca_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_Strumento As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetMarca_funzioni_strumento
            Return MyBase.Channel.GetMarca_funzioni_strumento(value, utente, password, id_Strumento)
        End Function
        
        Public Function GetModelli_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetModelli_funzioni
            Return MyBase.Channel.GetModelli_funzioni(value, utente, password)
        End Function
        
        Public Function GetModelli_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_strumento As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetModelli_funzioni_strumento
            Return MyBase.Channel.GetModelli_funzioni_strumento(value, utente, password, id_strumento)
        End Function
        
        Public Function GetMotorizzazioni_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetMotorizzazioni_funzioni
            Return MyBase.Channel.GetMotorizzazioni_funzioni(value, utente, password)
        End Function
        
        Public Function GetMotorizzazioni_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_Strumento As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetMotorizzazioni_funzioni_strumento
            Return MyBase.Channel.GetMotorizzazioni_funzioni_strumento(value, utente, password, id_Strumento)
        End Function
        
        Public Function GetCodiceMotore_funzioni(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetCodiceMotore_funzioni
            Return MyBase.Channel.GetCodiceMotore_funzioni(id_marca, id_modello, id_motorizzazione, utente, password)
        End Function
        
        ''' <summary>
        ''' The credentials sit between the integer keys and id_strumento. The order must match the
        ''' contract exactly, because WCF maps arguments by their position in this signature.
        ''' </summary>
        Public Function GetCodiceMotore_funzioni_strumento(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal utente As String, ByVal password As String, ByVal id_strumento As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetCodiceMotore_funzioni_strumento
            Return MyBase.Channel.GetCodiceMotore_funzioni_strumento(id_marca, id_modello, id_motorizzazione, utente, password, id_strumento)
        End Function
        
        Public Function GetSistema_funzioni(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetSistema_funzioni
            Return MyBase.Channel.GetSistema_funzioni(utente, password)
        End Function
        
        Public Function GetSistema_codicemotore_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetSistema_codicemotore_funzioni
            Return MyBase.Channel.GetSistema_codicemotore_funzioni(value, utente, password)
        End Function
        
        Public Function GetSistema_codicemotore_funzioni_strumento(ByVal value As Integer, ByVal utente As String, ByVal password As String, ByVal id_Strumento As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetSistema_codicemotore_funzioni_strumento
            Return MyBase.Channel.GetSistema_codicemotore_funzioni_strumento(value, utente, password, id_Strumento)
        End Function
        
        Public Function GetImpianti_funzioni(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetImpianti_funzioni
            Return MyBase.Channel.GetImpianti_funzioni(value, utente, password)
        End Function
        
        Public Function GetImpianti_codicemotoresistema_funzioni(ByVal codice_motore As String, ByVal impianto As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetImpianti_codicemotoresistema_funzioni
            Return MyBase.Channel.GetImpianti_codicemotoresistema_funzioni(codice_motore, impianto, utente, password)
        End Function
        
        ''' <summary>
        ''' Six integer keys, then pagina, then the credentials, all forwarded in place. Passing 0
        ''' for a key sends 0 as-is, so whether 0 means "any" depends entirely on the service.
        ''' </summary>
        Public Function GetFunzioni(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal pagina As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetFunzioni
            Return MyBase.Channel.GetFunzioni(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, pagina, utente, password)
        End Function
        
        Public Function DatiFunzione(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.DatiFunzione
            Return MyBase.Channel.DatiFunzione(value, utente, password)
        End Function
        
        ''' <summary>
        ''' Single integer key. Getschedaanomalia and Getsoluzioneanomalia below have this exact
        ''' signature, so picking the wrong one still compiles and simply calls a different
        ''' operation.
        ''' </summary>
        Public Function Getschedabancadati(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getschedabancadati
            Return MyBase.Channel.Getschedabancadati(value, utente, password)
        End Function
        
        Public Function Getschedaanomalia(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getschedaanomalia
            Return MyBase.Channel.Getschedaanomalia(value, utente, password)
        End Function
        
        Public Function Getsoluzioneanomalia(ByVal value As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getsoluzioneanomalia
            Return MyBase.Channel.Getsoluzioneanomalia(value, utente, password)
        End Function
        
        ''' <summary>
        ''' Takes user_id instead of utente. Only the Boolean reply from the service decides the
        ''' result, and a transport error raises an exception rather than returning False.
        ''' </summary>
        Public Function verificautente(ByVal user_id As String, ByVal password As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.verificautente
            Return MyBase.Channel.verificautente(user_id, password)
        End Function
        
        ''' <summary>
        ''' Long positional list: integer keys first, then free-text and name strings, then
        ''' categoria_id as the lone Integer near the end, and finally utente and password, which
        ''' are separate from user_id. Reordering adjacent strings compiles and sends data to the
        ''' wrong field.
        ''' </summary>
        Public Function invia_richiesta_bancadati(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_impianto As Integer, ByVal telaio As String, ByVal anno As String, ByVal targa As String, ByVal km As String, ByVal richiesta As String, ByVal nome_marca As String, ByVal nome_modello As String, ByVal nome_motorizzazione As String, ByVal codice_motore As String, ByVal impianto As String, ByVal user_id As String, ByVal categoria As String, ByVal categoria_id As Integer, ByVal utente As String, ByVal password As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.invia_richiesta_bancadati
            Return MyBase.Channel.invia_richiesta_bancadati(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_impianto, telaio, anno, targa, km, richiesta, nome_marca, nome_modello, nome_motorizzazione, codice_motore, impianto, user_id, categoria, categoria_id, utente, password)
        End Function
        
        ''' <summary>
        ''' user_id is the subject being looked up, while utente and password are the caller's
        ''' credentials sent with the request.
        ''' </summary>
        Public Function nome_cliente(ByVal user_id As String, ByVal utente As String, ByVal password As String) As String Implements WorkshopClient.ServiceReference1.IService.nome_cliente
            Return MyBase.Channel.nome_cliente(user_id, utente, password)
        End Function
        
        ''' <summary>
        ''' The whole file() array is serialized into a single request message. Its size counts
        ''' against the binding's maximum message size and reader quotas, and an oversized file
        ''' fails the call instead of being split.
        ''' </summary>
        Public Function inviaticket(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal telaio As String, ByVal anno As String, ByVal sistema As String, ByVal diagno As String, ByVal nome_file As String, ByVal file() As Byte, ByVal codici_erorre As String, ByVal descrizioen As String, ByVal user_id As String, ByVal targa As String, ByVal km_tot As String, ByVal centralina_errore As String, ByVal diagnosi_utilizzata As String, ByVal utente As String, ByVal password As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.inviaticket
            Return MyBase.Channel.inviaticket(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, telaio, anno, sistema, diagno, nome_file, file, codici_erorre, descrizioen, user_id, targa, km_tot, centralina_errore, diagnosi_utilizzata, utente, password)
        End Function
        
        ''' <summary>
        ''' Sends a DataTable in place of the byte array, so several files can travel in one call.
        ''' The table is serialized with its schema, which requires its TableName to be set, and all
        ''' of its rows count toward the same message size limits.
        ''' </summary>
        Public Function inviaticket_Dtfiles(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal telaio As String, ByVal anno As String, ByVal sistema As String, ByVal diagno As String, ByVal nome_file As String, ByVal dt_files As System.Data.DataTable, ByVal codici_erorre As String, ByVal descrizioen As String, ByVal user_id As String, ByVal targa As String, ByVal km_tot As String, ByVal centralina_errore As String, ByVal diagnosi_utilizzata As String, ByVal utente As String, ByVal password As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.inviaticket_Dtfiles
            Return MyBase.Channel.inviaticket_Dtfiles(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, telaio, anno, sistema, diagno, nome_file, dt_files, codici_erorre, descrizioen, user_id, targa, km_tot, centralina_errore, diagnosi_utilizzata, utente, password)
        End Function
        
        ''' <summary>
        ''' id_categoria sits between id_codicemotore and id_sistema here, while GetAnomalie below
        ''' has no category. The integer positions therefore differ between the two calls even
        ''' though they look alike.
        ''' </summary>
        Public Function GetBancadati(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_categoria As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetBancadati
            Return MyBase.Channel.GetBancadati(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_categoria, id_sistema, id_impianto, utente, password)
        End Function
        
        Public Function GetAnomalie(ByVal id_marca As Integer, ByVal id_modello As Integer, ByVal id_motorizzazione As Integer, ByVal id_codicemotore As Integer, ByVal id_sistema As Integer, ByVal id_impianto As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetAnomalie
            Return MyBase.Channel.GetAnomalie(id_marca, id_modello, id_motorizzazione, id_codicemotore, id_sistema, id_impianto, utente, password)
        End Function
        
        ''' <summary>
        ''' id_impianto is an Integer here but a String in GetConnettore and
        ''' Getconfigurazionestrumento, so callers holding one form must convert it.
        ''' </summary>
        Public Function Getpaginestrumento(ByVal id_impianto As Integer, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpaginestrumento
            Return MyBase.Channel.Getpaginestrumento(id_impianto, utente, password)
        End Function
        
        ''' <summary>
        ''' tipo_scheda is an Integer here but a String in GetAllegati and GetGalleria. The Boolean
        ''' comes straight from the service.
        ''' </summary>
        Public Function Getpermessoletturascheda(ByVal user_id As String, ByVal tipo_scheda As Integer, ByVal id_scheda As String, ByVal utente As String, ByVal password As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.Getpermessoletturascheda
            Return MyBase.Channel.Getpermessoletturascheda(user_id, tipo_scheda, id_scheda, utente, password)
        End Function
        
        Public Function Getidutente(ByVal user_id As String, ByVal utente As String, ByVal password As String) As String Implements WorkshopClient.ServiceReference1.IService.Getidutente
            Return MyBase.Channel.Getidutente(user_id, utente, password)
        End Function
        
        ''' <summary>
        ''' Returns the string produced by the service without checking that it is a valid URI.
        ''' </summary>
        Public Function GetUrl(ByVal id_scheda As String, ByVal tipo As Integer, ByVal utente As String, ByVal password As String) As String Implements WorkshopClient.ServiceReference1.IService.GetUrl
            Return MyBase.Channel.GetUrl(id_scheda, tipo, utente, password)
        End Function
        
        Public Function GetCategoriabancadati(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetCategoriabancadati
            Return MyBase.Channel.GetCategoriabancadati(utente, password)
        End Function
        
        Public Function GetCategoriasistemi(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetCategoriasistemi
            Return MyBase.Channel.GetCategoriasistemi(utente, password)
        End Function
        
        ''' <summary>
        ''' Credentials come first here, followed by tipo_scheda and id_scheda, the reverse of most
        ''' operations in this class. All four are strings, so a misordered call compiles.
        ''' </summary>
        Public Function GetAllegati(ByVal utente As String, ByVal password As String, ByVal tipo_scheda As String, ByVal id_scheda As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetAllegati
            Return MyBase.Channel.GetAllegati(utente, password, tipo_scheda, id_scheda)
        End Function
        
        Public Function GetGalleria(ByVal utente As String, ByVal password As String, ByVal tipo_scheda As String, ByVal id_scheda As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetGalleria
            Return MyBase.Channel.GetGalleria(utente, password, tipo_scheda, id_scheda)
        End Function
        
        ''' <summary>
        ''' Sent without utente or password, like Getcomune and the check and registration
        ''' operations below it. This class attaches no credential to them, so any access rule for
        ''' them lies with the service and the binding.
        ''' </summary>
        Public Function Getprovincia() As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getprovincia
            Return MyBase.Channel.Getprovincia
        End Function
        
        Public Function Getcomune(ByVal id_provincia As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getcomune
            Return MyBase.Channel.Getcomune(id_provincia)
        End Function
        
        ''' <summary>
        ''' The string is sent unchanged, with no trimming or format check on the client. The
        ''' Boolean is whatever the service computes, and Checkcf and Checkpiva follow the same
        ''' pattern.
        ''' </summary>
        Public Function Verificaemail(ByVal email As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.Verificaemail
            Return MyBase.Channel.Verificaemail(email)
        End Function
        
        Public Function Checkcf(ByVal codice_fiscale As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.Checkcf
            Return MyBase.Channel.Checkcf(codice_fiscale)
        End Function
        
        Public Function Checkpiva(ByVal partita_iva As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.Checkpiva
            Return MyBase.Channel.Checkpiva(partita_iva)
        End Function
        
        ''' <summary>
        ''' Here password is the second argument and there is no separate utente. inviaemail and
        ''' invia_registrazione share the same fourteen string parameters in the same order, so they
        ''' are interchangeable at compile time and differ only in the operation invoked.
        ''' </summary>
        Public Function inviaemail(ByVal email As String, ByVal password As String, ByVal tipo_utente As String, ByVal codice_fiscale As String, ByVal partita_iva As String, ByVal ragione_sociale As String, ByVal nome As String, ByVal cognome As String, ByVal indirizzo As String, ByVal cap As String, ByVal provincia As String, ByVal comune As String, ByVal telefono As String, ByVal cellulare As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.inviaemail
            Return MyBase.Channel.inviaemail(email, password, tipo_utente, codice_fiscale, partita_iva, ragione_sociale, nome, cognome, indirizzo, cap, provincia, comune, telefono, cellulare)
        End Function
        
        Public Function invia_registrazione(ByVal email As String, ByVal password As String, ByVal tipo_utente As String, ByVal codice_fiscale As String, ByVal partita_iva As String, ByVal ragione_sociale As String, ByVal nome As String, ByVal cognome As String, ByVal indirizzo As String, ByVal cap As String, ByVal provincia As String, ByVal comune As String, ByVal telefono As String, ByVal cellulare As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.invia_registrazione
            Return MyBase.Channel.invia_registrazione(email, password, tipo_utente, codice_fiscale, partita_iva, ragione_sociale, nome, cognome, indirizzo, cap, provincia, comune, telefono, cellulare)
        End Function
        
        ''' <summary>
        ''' Every key is a String here, including those that are Integer in other operations, and
        ''' id_impianto leads the list instead of id_marca.
        ''' </summary>
        Public Function Getconfigurazionestrumento(ByVal id_impianto As String, ByVal id_marca As String, ByVal id_modello As String, ByVal id_motorizzazione As String, ByVal id_codicemotore As String, ByVal id_strumento As String, ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getconfigurazionestrumento
            Return MyBase.Channel.Getconfigurazionestrumento(id_impianto, id_marca, id_modello, id_motorizzazione, id_codicemotore, id_strumento, utente, password)
        End Function
        
        ''' <summary>
        ''' Takes credentials only, as does GetStrumenti, so any filtering happens on the service or
        ''' in the caller after the DataSet arrives.
        ''' </summary>
        Public Function GetLink_prodotti(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetLink_prodotti
            Return MyBase.Channel.GetLink_prodotti(utente, password)
        End Function
        
        Public Function GetStrumenti(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetStrumenti
            Return MyBase.Channel.GetStrumenti(utente, password)
        End Function
        
        ''' <summary>
        ''' id_strumento follows the credentials. GetConnettore uses the same layout, with
        ''' id_impianto added after it.
        ''' </summary>
        Public Function GetStrumentiCalcolo(ByVal utente As String, ByVal password As String, ByVal id_strumento As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetStrumentiCalcolo
            Return MyBase.Channel.GetStrumentiCalcolo(utente, password, id_strumento)
        End Function
        
        Public Function GetConnettore(ByVal utente As String, ByVal password As String, ByVal id_strumento As String, ByVal id_impianto As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.GetConnettore
            Return MyBase.Channel.GetConnettore(utente, password, id_strumento, id_impianto)
        End Function
        
        ''' <summary>
        ''' Forwards id_strumento and the seriale, cpu_id, ip_locale and hostname strings supplied
        ''' by the caller. This class adds nothing, and the result is whatever DataSet the service
        ''' returns.
        ''' </summary>
        Public Function Check_licenza(ByVal utente As String, ByVal password As String, ByVal id_strumento As String, ByVal seriale As String, ByVal cpu_id As String, ByVal ip_locale As String, ByVal hostname As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Check_licenza
            Return MyBase.Channel.Check_licenza(utente, password, id_strumento, seriale, cpu_id, ip_locale, hostname)
        End Function
        
        Public Function Check_codicepromozione(ByVal utente As String, ByVal password As String, ByVal codicepromozione As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Check_codicepromozione
            Return MyBase.Channel.Check_codicepromozione(utente, password, codicepromozione)
        End Function
        
        ''' <summary>
        ''' The Getpannelloutente_ operations differ only by name: each takes utente and password
        ''' and returns a DataSet. The exception is the cambiopw variant, which adds new_password
        ''' and returns a Boolean.
        ''' </summary>
        Public Function Getpannelloutente_Datianagrafici(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_Datianagrafici
            Return MyBase.Channel.Getpannelloutente_Datianagrafici(utente, password)
        End Function
        
        Public Function Getpannelloutente_fatture(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_fatture
            Return MyBase.Channel.Getpannelloutente_fatture(utente, password)
        End Function
        
        ''' <summary>
        ''' new_password travels in the same message as the current password. The Boolean reply is
        ''' the service's answer, and no local check compares the two values.
        ''' </summary>
        Public Function Getpannelloutente_cambiopw(ByVal utente As String, ByVal password As String, ByVal new_password As String) As Boolean Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_cambiopw
            Return MyBase.Channel.Getpannelloutente_cambiopw(utente, password, new_password)
        End Function
        
        Public Function Getpannelloutente_coupon(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_coupon
            Return MyBase.Channel.Getpannelloutente_coupon(utente, password)
        End Function
        
        Public Function Getpannelloutente_servizi(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_servizi
            Return MyBase.Channel.Getpannelloutente_servizi(utente, password)
        End Function
        
        Public Function Getpannelloutente_strumenti(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_strumenti
            Return MyBase.Channel.Getpannelloutente_strumenti(utente, password)
        End Function
        
        Public Function Getpannelloutente_ordini(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_ordini
            Return MyBase.Channel.Getpannelloutente_ordini(utente, password)
        End Function
        
        Public Function Getpannelloutente_download(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_download
            Return MyBase.Channel.Getpannelloutente_download(utente, password)
        End Function
        
        Public Function Getpannelloutente_prodotti(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_prodotti
            Return MyBase.Channel.Getpannelloutente_prodotti(utente, password)
        End Function
        
        Public Function Getpannelloutente_assistenza(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_assistenza
            Return MyBase.Channel.Getpannelloutente_assistenza(utente, password)
        End Function
        
        Public Function Getpannelloutente_formazione(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Getpannelloutente_formazione
            Return MyBase.Channel.Getpannelloutente_formazione(utente, password)
        End Function
        
        Public Function Get_carrello_categorieprodotti(ByVal utente As String, ByVal password As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Get_carrello_categorieprodotti
            Return MyBase.Channel.Get_carrello_categorieprodotti(utente, password)
        End Function
        
        ''' <summary>
        ''' id_categoria is a String here, while the category keys in GetBancadati and
        ''' invia_richiesta_bancadati are Integers.
        ''' </summary>
        Public Function Get_carrello_prodotti(ByVal utente As String, ByVal password As String, ByVal id_categoria As String) As System.Data.DataSet Implements WorkshopClient.ServiceReference1.IService.Get_carrello_prodotti
            Return MyBase.Channel.Get_carrello_prodotti(utente, password, id_categoria)
        End Function
    End Class
End Namespace
