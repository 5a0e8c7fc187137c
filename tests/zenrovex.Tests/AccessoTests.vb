Imports System.Windows.Forms
Imports zenrovex.My

' Login, promotion code and registration against the service stand-in.
Public Class AccessoTests

    ''' <summary>
    ''' Fills the login form's user, password and promotion fields and runs its login button handler
    ''' by name through Interfaccia.Gestore instead of a real click. It then calls
    ''' Interfaccia.Attendi before returning the form, so callers assert on the state the handler
    ''' left. The promotion code defaults to empty, so the tests that pass none leave that field
    ''' blank.
    ''' </summary>
    Private Shared Function Login(utente As String, password As String, Optional promozione As String = "") As login
        Dim f = MyProject.Forms.login
        f.Show()
        f.tx_login_iduser.Text = utente
        f.tx_login_password.Text = password
        f.tx_codicepromozione.Text = promozione
        ' The handler is looked up by its method name, so renaming bt_login_accedi_Click in the
        ' form breaks every login in these tests.
        Interfaccia.Gestore(f, "bt_login_accedi_Click")
        Interfaccia.Attendi()
        Return f
    End Function

    ''' <summary>
    ''' A successful login hides the login form and shows the main window with the customer name,
    ''' the "ID: " label and the numeric user id in the settings. After Reload, the login form must
    ''' refill both fields from the saved settings.
    ''' </summary>
    <Fact>
    Public Sub Login_apre_la_finestra_principale_e_ricorda_le_credenziali()
        Interfaccia.Esegui(Sub()
                               Login("officina1", "segreta123")
                               Dim main = MyProject.Forms.MainForm
                               Assert.True(main.Visible)
                               Assert.False(MyProject.Forms.login.Visible)
                               Assert.Equal("Officina Rossi Snc", main.lb_master_nomeutente.Text)
                               Assert.Equal("ID: officina1", main.lb_master_id_utente.Text)
                               ' id_utente is the numeric id the service returns for the account.
                               ' It is not the login name typed in the form.
                               Assert.Equal("501", MySettings.Default.id_utente)
                               ' What the settings file gets is not the password as typed.
                               Assert.DoesNotContain("segreta123", CStr(MySettings.Default.PropertyValues("password").SerializedValue))
                           End Sub)
        ' As at the next start: the settings come back from what was saved.
        MySettings.Default.Reload()
        ' Showing the login form again must read user and password back from the reloaded
        ' settings. The stored password value differs from the typed text, yet it has to come back
        ' as the original text here.
        Interfaccia.Esegui(Sub()
                               Dim f = MyProject.Forms.login
                               f.Show()
                               Assert.Equal("officina1", f.tx_login_iduser.Text)
                               Assert.Equal("segreta123", f.tx_login_password.Text)
                           End Sub)
    End Sub

    ''' <summary>
    ''' Closing the main window must raise its FormClosing exactly twice, first for the exit call
    ''' and then for the user's close. Afterwards no form may stay open, including the hidden login
    ''' form.
    ''' </summary>
    <Fact>
    Public Sub Chiudere_la_finestra_principale_chiude_il_programma_una_volta()
        Interfaccia.Esegui(Sub()
                               Dim l = MyProject.Forms.login
                               ' Showing and then hiding the login form leaves it open but
                               ' invisible, as after a real login. The empty OpenForms check
                               ' therefore also proves that this form gets closed.
                               l.Show()
                               l.Hide()
                               Dim main = MyProject.Forms.MainForm
                               main.Show()
                               Dim chiusure As New List(Of CloseReason)
                               ' The handler is attached after Show, so only the closings caused
                               ' by main.Close below are recorded. The array comparison checks
                               ' both their order and their count.
                               AddHandler main.FormClosing, Sub(o, e) chiusure.Add(e.CloseReason)
                               main.Close()
                               Assert.Equal({CloseReason.ApplicationExitCall, CloseReason.UserClosing}, chiusure.ToArray)
                               Assert.Empty(Application.OpenForms)
                           End Sub)
    End Sub

    ''' <summary>
    ''' A wrong password yields exactly one "Login errato" message, and the login form stays
    ''' visible.
    ''' </summary>
    <Fact>
    Public Sub Login_errato_resta_sulla_finestra_di_login()
        Interfaccia.Esegui(Sub()
                               Dim f = Login("officina1", "sbagliata")
                               Assert.Equal({"Login errato"}, Interfaccia.Messaggi)
                               Assert.True(f.Visible)
                               ' OpenForms is searched instead of MyProject.Forms.MainForm,
                               ' because reading that default instance would create a main form
                               ' and blur the check.
                               Assert.False(Application.OpenForms.OfType(Of MainForm).Any(Function(m) m.Visible))
                           End Sub)
    End Sub

    <Fact>
    Public Sub Login_senza_servizio_dice_che_non_sei_connesso()
        ' Inside this Using block the service does not answer, so the login's only message is the
        ' not-connected one.
        Using New ServizioSpento
            Interfaccia.Esegui(Sub()
                                   Login("officina1", "segreta123")
                                   Assert.Equal({"Non sei connesso ad internet!"}, Interfaccia.Messaggi)
                               End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A known promotion code shows one message, with the fixed label, a newline and the discount
    ''' text, and the login still opens the main window. An unknown code yields only the
    ''' invalid-code message.
    ''' </summary>
    <Fact>
    Public Sub Codice_promozione_valido_o_sconosciuto()
        Interfaccia.Esegui(Sub()
                               Login("officina1", "segreta123", "PROMO2026")
                               Assert.Equal({"Codice promozione abilitato: " & vbNewLine & "Sconto 10% sui servizi"}, Interfaccia.Messaggi)
                               Assert.True(MyProject.Forms.MainForm.Visible)
                           End Sub)
        Interfaccia.Esegui(Sub()
                               Login("officina1", "segreta123", "NONESISTE")
                               Assert.Equal({"Codice promozione non valido"}, Interfaccia.Messaggi)
                           End Sub)
    End Sub

    ''' <summary>
    ''' Follows registration from the login link. The province list loads and the town list follows
    ''' the chosen province. Empty fields and a taken email give one combined error message, and a
    ''' bad email format adds its own error. A partita IVA already in use is refused. A new partita
    ''' IVA is accepted, and Annulla goes back to login.
    ''' </summary>
    <Fact>
    Public Sub Registrazione_controlla_i_campi_e_invia_la_richiesta()
        Interfaccia.Esegui(Sub()
                               Dim l = MyProject.Forms.login
                               l.Show()
                               ' The link handler needs a LinkLabelLinkClickedEventArgs, so one
                               ' with no link is passed in to match its signature.
                               Interfaccia.Gestore(l, "lk_login_registrati_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                               Dim r = MyProject.Forms.registrazione
                               Assert.True(r.Visible)
                               Assert.Equal({"Milano", "Roma", "Torino"}, CType(r.dp_provincia.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(x) CStr(x("nome_provincia"))))
                               ' Index 1 is the second province in the list just checked. Setting
                               ' it in code is enough to reload the town list, so that reload
                               ' follows a programmatic selection change.
                               r.dp_provincia.SelectedIndex = 1
                               Assert.Equal({"Frascati", "Roma", "Tivoli"}, CType(r.dp_comune.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(x) CStr(x("nome_comune"))))

                               ' This address is well formed but already registered. The error
                               ' message must mention it as present and must not call it invalid.
                               r.tx_registrati_email.Text = "info@officinarossi.example"
                               Interfaccia.Gestore(r, "bt_invia_Click")
                               Interfaccia.Attendi()
                               ' Single fails if validation showed more than one message box, so
                               ' every field error has to be joined into one message.
                               Dim errori = Interfaccia.Messaggi.Single
                               Assert.Contains("già presente", errori)
                               Assert.Contains("campo password obbligatorio", errori)
                               Assert.Contains("'Partita iva' obbligatorio", errori)
                               Assert.DoesNotContain("email non valido", errori)
                               ' The address has no "@", so the format error now appears. This
                               ' check runs without Attendi.
                               r.tx_registrati_email.Text = "mario.rossi"
                               Interfaccia.Messaggi.Clear()
                               Interfaccia.Gestore(r, "bt_invia_Click")
                               Assert.Contains("indirizzo email non valido", Interfaccia.Messaggi.Single)

                               ' The Ticks value makes the email new on every run, so the final
                               ' send is not refused as a duplicate when earlier data is kept.
                               Dim email = "nuova" & DateTime.Now.Ticks & "@officina.example"
                               r.tx_registrati_email.Text = email
                               r.tx_registrazione_password.Text = "password99"
                               r.tx_registrazione_ripetipassword.Text = "password99"
                               r.tx_registrati_codicefiscale.Text = "VRDGPP80A01H501U"
                               ' The partita IVA of officina1: the service refuses the request and the form stays.
                               r.tx_registrati_partitaiva.Text = "01234567890"
                               r.tx_registrati_ragionesociale.Text = "Officina Verdi"
                               r.tx_Registrati_nome.Text = "Giuseppe"
                               r.tx_registrati_cognome.Text = "Verdi"
                               r.tx_registrati_indirizzo.Text = "Via Po 3"
                               r.tx_registrati_cap.Text = "00100"
                               r.tx_registrati_telefono.Text = "06 111"
                               r.tx_registrati_cellulare.Text = "333 111"
                               r.ck_confermodiaverletto.Checked = True
                               r.ck_consensodatisensibil.Checked = True
                               Interfaccia.Messaggi.Clear()
                               Interfaccia.Gestore(r, "bt_invia_Click")
                               Assert.Equal({"Errore - richiesta di registrazione non accettata"}, Interfaccia.Messaggi)
                               Assert.True(r.Visible)
                               ' Takes the last 11 digits of Ticks as a partita IVA that is new on
                               ' each run. For example, Ticks 638500000012345678 gives
                               ' "00012345678".
                               r.tx_registrati_partitaiva.Text = Right(DateTime.Now.Ticks.ToString, 11)
                               Interfaccia.Messaggi.Clear()
                               Interfaccia.Gestore(r, "bt_invia_Click")
                               Interfaccia.Attendi()
                               Assert.Contains("inviata con successo", Interfaccia.Messaggi.Single)
                               ' Once the send succeeds, the service must report the new email as
                               ' present.
                               Assert.True(generale.checkemail(email))

                               ' The form is shown again before cancelling, so the check that
                               ' Annulla hides it and shows login starts from a visible form.
                               r.Show()
                               Interfaccia.Gestore(r, "bt_login_annulla_Click")
                               Assert.True(l.Visible)
                               Assert.False(r.Visible)
                           End Sub)
    End Sub
End Class
