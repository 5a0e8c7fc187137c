''' <summary>
''' Login form. The login button checks the internet connection, verifies the credentials through
''' generale, and stores the user id, password, client name and user id number in application
''' settings before opening MainForm. If a promotion code is entered, it is checked first, and
''' MainForm opens only for result rows that report success. On load, the fields are pre-filled from
''' the saved settings.
''' </summary>
Public Class login

    Private Sub bt_login_accedi_Click(sender As Object, e As EventArgs) Handles bt_login_accedi.Click
        If generale.Checkinternetconnection Then

            Dim utenti As DataTable
            utenti = New DataTable
            ' The user id is trimmed for verification, but the untrimmed text is what gets stored
            ' and passed to the lookups below.
            If generale.verifica_utente(tx_login_iduser.Text.Trim, tx_login_password.Text) Then

                My.MySettings.Default.user_id = tx_login_iduser.Text
                My.MySettings.Default.password = tx_login_password.Text
                My.MySettings.Default.autenticato = True

                My.MySettings.Default.nome_cliente = generale.nome_cliente(tx_login_iduser.Text)
                My.MySettings.Default.id_utente = generale.get_idutente(tx_login_iduser.Text)

                ' Saving persists the values so login_Load can pre-fill the fields on the next
                ' launch.
                My.MySettings.Default.Save()

                ' Codes of four characters or fewer count as absent and go straight to MainForm;
                ' for example, "ABCDE" has five characters and is checked.
                If tx_codicepromozione.Text.ToString.Length > 4 Then

                    Dim dt_codice_promozione As New DataTable
                    dt_codice_promozione = generale.check_codicepromozione(tx_codicepromozione.Text.ToString)

                    For Each rw As DataRow In dt_codice_promozione.Rows

                        ' Each returned row is handled in turn. A False result only shows the
                        ' message and leaves this form open, so pressing login again re-verifies
                        ' and re-saves the settings.
                        Select Case rw("esito")
                            Case True
                                box_messaggio.ProgressBar1.Visible = False
                                box_messaggio.lb_messaggio.Text = "Codice promozione abilitato: " & vbNewLine & rw("descrizione").ToString
                                box_messaggio.ShowDialog()
                                Me.Hide()
                                MainForm.Show()
                            Case False
                                box_messaggio.ProgressBar1.Visible = False
                                box_messaggio.lb_messaggio.Text = "Codice promozione non valido"
                                box_messaggio.ShowDialog()
                        End Select

                    Next

                Else
                    Me.Hide()
                    MainForm.Show()


                End If


            Else

                MsgBox("Login errato")
            End If

        Else

            MsgBox("Non sei connesso ad internet!")

        End If

    End Sub

    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tx_login_iduser.Text = My.MySettings.Default.user_id.ToString
        tx_login_password.Text = My.MySettings.Default.password.ToString
    End Sub

    Private Sub bt_login_annulla_Click(sender As Object, e As EventArgs) Handles bt_login_annulla.Click
        Application.Exit()
    End Sub

    Private Sub bt_login_inviaricheistapassword_Click(sender As Object, e As EventArgs) Handles bt_login_inviaricheistapassword.Click

    End Sub

    Private Sub lk_login_registrati_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lk_login_registrati.LinkClicked
        ' Hiding instead of closing keeps this form instance available to show again.
        Me.Hide()
        registrazione.Show()
    End Sub
End Class
