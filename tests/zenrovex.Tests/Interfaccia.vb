Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs a test body on a UI thread of its own (so the program's default form instances are new
' for each test) and answers each modal dialog the program opens, keeping its text.
Public Class Interfaccia
    Public Shared Messaggi As New List(Of String)
    Public Shared Risposta As DialogResult = DialogResult.OK

    ' As the program's start does (My Project/Application.Designer.vb).
    Shared Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub

    Public Shared Sub Esegui(corpo As Action)
        Dim errore As Exception = Nothing
        Messaggi.Clear()
        Risposta = DialogResult.OK
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
                                AddHandler timer.Tick, AddressOf RispondiDialoghi
                                timer.Start()
                                Try
                                    corpo()
                                Catch ex As Exception
                                    errore = ex
                                End Try
                                timer.Stop()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                    f.Dispose()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If errore IsNot Nothing Then Throw New Exception(errore.ToString)
    End Sub

    Private Shared Sub RispondiDialoghi(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.Modal Then
                Messaggi.Add(Testo(f))
                f.DialogResult = Risposta
            End If
        Next
    End Sub

    ' The message of a box: box_messaggio's label, or the text a MessageBox shows.
    Private Shared Function Testo(f As Form) As String
        Dim box = TryCast(f, box_messaggio)
        If box IsNot Nothing Then Return box.lb_messaggio.Text
        For Each campo In f.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If campo.FieldType Is GetType(String) AndAlso campo.Name.ToLower.Contains("text") Then Return CStr(campo.GetValue(f))
        Next
        Return f.Text
    End Function

    ' Lets the queued window events (Shown, redraws) run.
    Public Shared Sub Attendi(Optional millisecondi As Integer = 300)
        Dim fine = DateTime.Now.AddMilliseconds(millisecondi)
        Do While DateTime.Now < fine
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ' The lines the adapter stand-in has received so far.
    Public Shared Function Ricevuti() As List(Of String)
        Dim log = IO.Path.Combine(Environment.GetEnvironmentVariable("ZENROVEX_STUB_STATE"), "adapter.log")
        Return If(IO.File.Exists(log), IO.File.ReadAllLines(log).ToList, New List(Of String))
    End Function

    ' The adapter stand-in's port, which stubs/run.sh exports.
    Public Shared Function Porta() As String
        Dim p = Environment.GetEnvironmentVariable("ZENROVEX_ADAPTER_PORT")
        Assert.False(String.IsNullOrEmpty(p), "ZENROVEX_ADAPTER_PORT is not set: run the tests through stubs/run.sh")
        Return p
    End Function

    ' Runs corpo on its own UI thread with the adapter's port in the settings and the diagnosis of
    ' instrument 1 on plant 901 open on its home page (INFO ECU), as a licensed vehicle selection
    ' leaves it; then stops the page timers and leaves the settings as they were.
    Public Shared Sub InDiagnosi(corpo As Action(Of MainForm))
        Dim porta = Interfaccia.Porta()
        Dim s = zenrovex.My.MySettings.Default
        Dim vecchiaPorta = s.seriale_porta, vecchiaVelocita = s.seriale_velocita
        s.user_id = "officina1"
        s.password = "segreta123"
        s.id_utente = "501"
        s.seriale_porta = porta
        s.seriale_velocita = 38400
        variabili.tipo_servizio = generale.tipo_servizio.STRUMENTI
        variabili.id_strumento = "1"
        variabili.id_selezionaauto_marca = 1
        variabili.id_selezionaauto_modello = 11
        variabili.id_selezionaauto_motorizzazione = 111
        variabili.id_selezionaauto_codicemotore = 1111
        variabili.id_Selezionaauto_sistema = 3
        variabili.id_Selezionaauto_impianto = 901
        variabili.nome_selezionaauto_marca = "Fiat"
        variabili.nome_selezionaauto_modello = "Punto"
        variabili.nome_selezionaauto_motorizzazione = "1.3 Multijet"
        variabili.nome_selezionaauto_codicemotore = "199A3000"
        variabili.nome_Selezionaauto_sistema = "Iniezione"
        variabili.nome_Selezionaauto_impianto = "Bosch EDC16C39"
        variabili.funzioniattive.Clear()
        variabili.debug_id_funzione = "0"
        variabili.disattiva_checkacquisto = False
        variabili.id_identificativo_impianto = 0
        variabili.Current_log = ""
        Try
            Esegui(Sub()
                       variabili.dt_strumenti = generale.get_listastrumenti()
                       Dim main = zenrovex.My.MyProject.Forms.MainForm
                       main.Show()
                       main.dp_connettori.Items.Add("Presa OBD")
                       main.dp_connettori.SelectedIndex = 0
                       MainForm.set_panel_navigazione(generale.tipo_panel.SELEZIONA_HOMESTURMENTO)
                       Try
                           corpo(main)
                       Finally
                           generale.disabilita_timers_Strumento()
                           ' The log is written in the startup folder (the test host's).
                           If variabili.Current_log <> "" Then IO.File.Delete(IO.Path.Combine(Application.StartupPath, variabili.Current_log))
                       End Try
                   End Sub)
        Finally
            variabili.funzioniattive.Clear()
            s.seriale_porta = vecchiaPorta
            s.seriale_velocita = vecchiaVelocita
            s.Save()
        End Try
    End Sub

    ' Calls one of the program's own event handlers, private ones included.
    Public Shared Sub Gestore(oggetto As Object, nome As String, Optional e As EventArgs = Nothing)
        oggetto.GetType.GetMethod(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(oggetto, New Object() {oggetto, If(e, EventArgs.Empty)})
    End Sub
End Class

' Stops the service stand-in while in use, as when the service can't be reached; stubs/run.sh
' starts it again, and Dispose waits until it answers.
Public Class ServizioSpento
    Implements IDisposable
    Private ReadOnly pid As String = IO.Path.Combine(Environment.GetEnvironmentVariable("ZENROVEX_STUB_STATE"), "servizio.pid")

    Public Sub New()
        Dim id = IO.File.ReadAllText(pid)
        IO.File.Delete(pid)
        Process.Start("kill", "-9 " & id).WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim fine = DateTime.Now.AddSeconds(60)
        Do Until IO.File.Exists(pid) OrElse DateTime.Now > fine
            Threading.Thread.Sleep(200)
        Loop
        Threading.Thread.Sleep(500)
    End Sub
End Class
