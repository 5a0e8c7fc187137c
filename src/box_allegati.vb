''' <summary>
''' Lists the attachments held in the shared table variabili.dt_allegati and lets the user save one
''' to disk. When the form is shown, the grid is set up and bound. Double-clicking a first-column
''' cell asks for a folder, finds the row again through a DataView filtered on file name and the
''' current variabili.id_scheda, and downloads the file over HTTP. The value of
''' variabili.tipo_servizio picks both the filter column and the tipo query value.
''' </summary>
Public Class box_allegati

#Region "Form Load"

    Private Sub box_allegati_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Only the columns defined on the grid are shown; no columns are created from the table's
        ' fields.
        Me.gv_allegati.AutoGenerateColumns = False
        Me.gv_allegati.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

        Me.databallegati()
    End Sub

#End Region

#Region "Procedure utili"

    ''' <summary>
    ''' Clears the grid, then binds the table only when it has rows, so an empty table leaves the
    ''' grid unbound.
    ''' </summary>
    Public Sub databallegati()
        gv_allegati.Rows.Clear()
        If variabili.dt_allegati.Rows.Count > 0 Then
            gv_allegati.DataSource = variabili.dt_allegati
        End If
    End Sub
#End Region

#Region "Pressione tasti"

    Private Sub bt_chiudi_Click(sender As System.Object, e As System.EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub

    Private Sub gv_allegati_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gv_allegati.CellDoubleClick
        ' A RowIndex of -1 is the header row, so header clicks are ignored.
        If e.ColumnIndex = 0 And e.RowIndex >= 0 Then
            Dim l_riga As DataRowView = Me.gv_allegati.Rows(e.RowIndex).DataBoundItem
            Dim dv As New DataView(variabili.dt_allegati)
            Dim percorso As String = ""
            Dim f As New FolderBrowserDialog
            f.Description = "Seleziona la cartella dove salvare il file"
            f.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                percorso = f.SelectedPath
            End If
            ' A cancelled dialog leaves percorso empty, so nothing is downloaded.
            If percorso = "" Then Exit Sub
            Select Case variabili.tipo_servizio
                Case generale.tipo_servizio.BANCADATI
                    ' Single quotes are doubled so the RowFilter expression still parses; for
                    ' example, O'Neil.pdf becomes 'O''Neil.pdf'.
                    dv.RowFilter = "file_nomefile='" & l_riga("file_nomefile").ToString.Replace("'", "''") & "' and bancadati=" & variabili.id_scheda
                Case generale.tipo_servizio.ANOMALIE
                    dv.RowFilter = "file_nomefile='" & l_riga("file_nomefile").ToString.Replace("'", "''") & "' and anomalia=" & variabili.id_scheda

            End Select

            If dv.Count > 0 Then 'c'è il file

                Using myClient As Net.WebClient = New Net.WebClient
                    Dim id_file As String = CStr(dv(0).Item("id"))
                    ' GetFileName drops any directory part, so the file lands directly in the
                    ' chosen folder.
                    Dim nome_file As String = IO.Path.GetFileName(CStr(dv(0).Item("file_nomefile")))
                    If nome_file = "" OrElse nome_file = "." OrElse nome_file = ".." Then Exit Sub
                    Dim destinazione As String = IO.Path.Combine(percorso, nome_file)
                    ' Only WebException is caught and reported; any other exception is passed on
                    ' to the caller.
                    Try
                        Select Case variabili.tipo_servizio
                            Case generale.tipo_servizio.BANCADATI
                                ' DownloadFile writes to destinazione, and an existing file with
                                ' that name is overwritten.
                                myClient.DownloadFile("http://service.example/download.ashx?id=" & id_file & "&tipo=BANCADATI&id_cliente=" & My.Settings.user_id.ToString & "&password=" & My.Settings.password, destinazione)
                                MsgBox("File salvato con successo")

                            Case generale.tipo_servizio.ANOMALIE
                                myClient.DownloadFile("http://service.example/download.ashx?id=" & id_file & "&tipo=ANOMALIA&id_cliente=" & My.Settings.user_id.ToString & "&password=" & My.Settings.password, destinazione)
                                MsgBox("File salvato con successo!")

                        End Select
                    Catch ex As Net.WebException
                        MsgBox("Download non riuscito: " & ex.Message)
                    End Try
                End Using
            End If
        End If

    End Sub
#End Region

End Class
