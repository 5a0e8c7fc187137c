''' <summary>
''' Registration form that collects a company's account details and sends them through
''' generale.invia_registrazione. On load the province list is bound to dp_provincia, and each
''' province change reloads dp_comune with that province's comuni, so a comune can only be picked
''' after a province. The send button checks connectivity, then runs controlla_campi, which gathers
''' every field error into one message box. Only when no error is found is the request sent; on
''' success the form is hidden and box_messaggio tells the user to finish the registration from
''' their e-mail inbox. The cancel button hides this form and shows login again.
''' </summary>
Public Class registrazione

    '------------------------------------------------------------------------------------------------------------------
    '----------------------------DICHERAZIONI TABLEAD PER PROVINCIA E COMUNE-----------------------------------------
    '------------------------------------------------------------------------------------------------------------------
    Public dt_comune As DataTable
    ''' <summary>
    ''' dt_provincia is filled on load and dt_comune is replaced on each province change. The combo
    ''' boxes are bound to sorted copies made by ToTable, so sorting these tables' DefaultView does
    ''' not change their own row order.
    ''' </summary>
    Public dt_provincia As DataTable

    '------------------------------------------------------------------------------------------------------------------
    '----------------------------FORM LOAD REGISTRAZIONE-------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------
    Private Sub registrazione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Recupera tutte le provincia e le carica nella combobox
        dt_provincia = generale.get_provincia()
        ' ValueMember is set before DataSource so the SelectedIndexChanged handler reads a
        ' codice_provincia value from SelectedValue rather than a whole row.
        dp_provincia.ValueMember = "codice_provincia"
        dp_provincia.DisplayMember = "nome_provincia"
        dt_provincia.DefaultView.Sort = "nome_provincia"
        ' ToTable copies the rows in the view's sort order, so the list shows provinces
        ' alphabetically by name.
        dp_provincia.DataSource = dt_provincia.DefaultView.ToTable

        ' The module panel scrolls vertically, because the form holds more fields than fit in
        ' view.
        pn_registrazione_modulo.AutoScroll = True
        pn_registrazione_modulo.VerticalScroll.Enabled = True

    End Sub

    '------------------------------------------------------------------------------------------------------------------
    '----------------------------Permette di impostare i comuni i base alle provincie-------------------------------
    '------------------------------------------------------------------------------------------------------------------
    Private Sub dp_provincia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp_provincia.SelectedIndexChanged
        '-----------------------Variazione cursore per piccola attesa-------------------------------------------------
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        '-----------------------Recupera dall'id di provinvcia tutti i comuni-----------------------------------------
        dt_comune = generale.get_comune(dp_provincia.SelectedValue)
        ' The sort only affects the view, and the sorted copy bound below is what the user sees.
        dt_comune.DefaultView.Sort = "nome_comune"

        dp_comune.ValueMember = "codice_comune"
        dp_comune.DisplayMember = "nome_comune"

        ' Binding a new table replaces the previous province's comuni, so dp_comune never mixes
        ' entries from two provinces.
        dp_comune.DataSource = dt_comune.DefaultView.ToTable

        '-----------------------------ritorno cursore----------------------------------------------------------------
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    '-------------------------------------------------------------------------------------------------------------------------
    '----------------------------------------INVIO SCHEDA DI REGISTRAZIONE CON DOUBLE OPT IN--------------------------------
    '-------------------------------------------------------------------------------------------------------------------------
    Private Sub bt_invia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_invia.Click

        ' Connectivity is checked first, so no validation or e-mail lookup runs while offline.
        Dim isOnline As Boolean = generale.Checkinternetconnection
        If isOnline Then


            Dim msgerrore As String = ""
            ' controlla_campi returns True when it found errors, so the request goes out only on
            ' False.
            If Not controlla_campi() Then

                Dim ris As Boolean = False

                ' The password is sent exactly as typed, while the other text fields are trimmed.
                ' "Officina" is always sent as the third argument, and the province and comune go
                ' as their selected codes.
                ris = generale.invia_registrazione(tx_registrati_email.Text, _
                                                   tx_registrazione_password.Text, _
                                                   "Officina", _
                                                   tx_registrati_codicefiscale.Text.Trim, _
                                                   tx_registrati_partitaiva.Text.Trim, _
                                                   tx_registrati_ragionesociale.Text.Trim, _
                                                   tx_Registrati_nome.Text.Trim, _
                                                   tx_registrati_cognome.Text.Trim, _
                                                   tx_registrati_indirizzo.Text.Trim, _
                                                   tx_registrati_cap.Text.Trim, _
                                                   dp_provincia.SelectedValue, _
                                                   dp_comune.SelectedValue, _
                                                   tx_registrati_telefono.Text.Trim, _
                                                   tx_registrati_cellulare.Text.Trim)
                ' A request the service refuses keeps the form open.
                If Not ris Then
                    MsgBox("Errore - richiesta di registrazione non accettata")
                    Exit Sub
                End If
                ' The form is hidden rather than closed before the confirmation dialog opens
                ' modally.
                Me.Hide()
                box_messaggio.lb_messaggio.Text = "Richiesta di regiostrazione inviata con successo, per completare entrare nella propria casella e-mail"
                box_messaggio.ShowDialog()

            End If

        Else
            ' Offline, only this message appears, and no field check is made.
            MsgBox("Non sei connesso ad internet!")
        End If

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------CONTROLLO CAMPI TEXTBOX REGISTRAZIONE LOGIN-------------------------------------
    '-------------------------------------------------------------------------------------------------------------------------
    Private Function controlla_campi() As Boolean
        Dim msgerrore As String = ""
        Dim isError As Boolean = False

        ' The required check uses the untrimmed length, so "   " passes it but then fails the
        ' pattern on its trimmed text.
        If tx_registrati_email.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo email obbligatorio" & Chr(13) & Chr(10)
        Else
            Dim verificaemail As String = "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$"
            If System.Text.RegularExpressions.Regex.IsMatch(tx_registrati_email.Text.Trim, verificaemail) Then
                ' Only an address that matches the pattern is looked up, and a True result from
                ' generale.checkemail is reported as already registered.
                If generale.checkemail(tx_registrati_email.Text) = True Then
                    isError = True
                    msgerrore = msgerrore & "Errore - Questo indirzzo email riuslta già presente nei nostri database" & Chr(13) & Chr(10)
                End If
            Else
                isError = True
                msgerrore = msgerrore & "Errore - indirizzo email non valido" & Chr(13) & Chr(10)
            End If
        End If
        If tx_registrazione_password.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo password obbligatorio" & Chr(13) & Chr(10)
        End If
        If tx_registrazione_ripetipassword.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'ripeti password' obbligatorio" & Chr(13) & Chr(10)
        End If
        ' An empty password also fails this check, so it produces two messages. "abc123", with 6
        ' characters, produces only this one.
        If tx_registrazione_password.Text.Length < 8 Then
            isError = True
            msgerrore = msgerrore & "Errore - Lunghezza password minima 8 caratteri" & Chr(13) & Chr(10)
        End If
        ' Compared as typed, as the password is sent: a space in one field only is a mismatch.
        If tx_registrazione_password.Text <> tx_registrazione_ripetipassword.Text Then
            isError = True
            msgerrore = msgerrore & "Errore - I campi password non combaciano" & Chr(13) & Chr(10)
        End If
        If tx_registrati_codicefiscale.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Codice fiscale' obbligatorio" & Chr(13) & Chr(10)
        End If
        ' Exactly 11 characters are needed, counting spaces: "12345678901" passes, and
        ' "1234567890" (10) or a 12-character value fails.
        If Not tx_registrati_partitaiva.Text.Length = 11 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Partita iva' obbligatorio (11 caratteri)" & Chr(13) & Chr(10)
        End If
        If tx_registrati_ragionesociale.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Ragione sociale' obbligatorio" & Chr(13) & Chr(10)
        End If
        If tx_Registrati_nome.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Nome' obbligatorio" & Chr(13) & Chr(10)
        End If
        If tx_registrati_cognome.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Cognome' obbligatorio" & Chr(13) & Chr(10)
        End If
        If tx_registrati_indirizzo.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Indirizzo' obbligatorio" & Chr(13) & Chr(10)
        End If
        If tx_registrati_cap.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Cap' obbligatorio" & Chr(13) & Chr(10)
        End If
        ' A SelectedValue equal to 0 counts as no province chosen. The comune check below follows
        ' the same rule.
        If dp_provincia.SelectedValue = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Provincia' obbligatorio" & Chr(13) & Chr(10)
        End If
        If dp_comune.SelectedValue = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Comune' obbligatorio" & Chr(13) & Chr(10)
        End If
        If tx_registrati_telefono.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Telefono' obbligatorio" & Chr(13) & Chr(10)
        End If
        If tx_registrati_cellulare.Text.Length = 0 Then
            isError = True
            msgerrore = msgerrore & "Errore - campo 'Cellulare' obbligatorio" & Chr(13) & Chr(10)
        End If
        ' Both consent boxes must be ticked. Each one left unticked adds its own message.
        If Not ck_confermodiaverletto.Checked Then
            isError = True
            msgerrore = msgerrore & "Errore - accetta condizioni ""Confermo di aver letto...""" & Chr(13) & Chr(10)
        End If
        If Not ck_consensodatisensibil.Checked Then
            isError = True
            msgerrore = msgerrore & "Errore - accetta condizioni ""Do il consenso al trattamento dei dati personali...""" & Chr(13) & Chr(10)
        End If

        ' All failures are shown together in one box, one per line, in the order the checks run.
        If isError Then
            MsgBox(msgerrore)
        End If


        ' The return value is True when at least one check failed, which is the opposite of
        ' "fields valid".
        Return isError
    End Function
    '-------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------BOTTONE PER RITORNAR ALLA SCHERMATA PRECEDENTE-------------------------------
    '-------------------------------------------------------------------------------------------------------------------------
    Private Sub bt_login_annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_login_annulla.Click
        ' login is shown and this form is only hidden, so the entered values remain if the form is
        ' shown again.
        login.Show()
        Me.Hide()
    End Sub
End Class
