' Stand-in for the ELM-type OBD diagnosis adapter on the serial port (the real instrument can't be
' had here). stubs/run.sh runs it behind a socat pty pair: it reads the program's bytes on stdin
' and answers on stdout, ELM327-style with echo on and linefeeds off:
'   command text, CR, each reply line + CR, an extra CR, then the prompt ">".
' CR or LF ends a command; empty lines are ignored. Commands match case-insensitively, spaces
' ignored. Usage: mono adattatore.exe STATE_FOLDER DATA_FILE
'   STATE_FOLDER/adapter-serial.txt  the serial number (AT@2 reads it, AT@3 writes it)
'   STATE_FOLDER/adapter.log         every command line received, one a line
'   DATA_FILE (risposte.txt)         request<TAB>reply rows for non-AT requests, read per request;
'                                    a reply "A|B" gives A, then B, then A again (per request)
Module Adattatore
    Const SerialeIniziale As String = "ZX0000000001"
    Dim cartella As String
    Dim fileDati As String
    Dim turni As New Dictionary(Of String, Integer)

    Sub Main(args As String())
        cartella = If(args.Length > 0, args(0), ".")
        fileDati = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "risposte.txt"))
        Dim ingresso = Console.OpenStandardInput()
        Dim uscita = Console.OpenStandardOutput()
        Dim buf(1023) As Byte
        Dim riga As New Text.StringBuilder
        Do
            Dim n = ingresso.Read(buf, 0, buf.Length)
            If n <= 0 Then Exit Do
            For i = 0 To n - 1
                Dim c = ChrW(buf(i))
                If c = vbCr OrElse c = vbLf Then
                    If riga.ToString.Trim <> "" Then
                        Dim risposta = riga.ToString & vbCr & Rispondi(riga.ToString) & vbCr & ">"
                        Dim b = Text.Encoding.ASCII.GetBytes(risposta)
                        uscita.Write(b, 0, b.Length)
                        uscita.Flush()
                    End If
                    riga.Clear()
                Else
                    riga.Append(c)
                End If
            Next
        Loop
    End Sub

    ' The reply lines, each ended by CR.
    Function Rispondi(comando As String) As String
        File.AppendAllText(Path.Combine(cartella, "adapter.log"), comando & vbLf)
        Dim c = comando.Replace(" ", "").ToUpperInvariant()
        Dim fileSeriale = Path.Combine(cartella, "adapter-serial.txt")
        If c = "AT@2" Then
            If File.Exists(fileSeriale) Then Return File.ReadAllText(fileSeriale).Trim & vbCr
            Return SerialeIniziale & vbCr
        End If
        If c.StartsWith("AT@3") Then
            File.WriteAllText(fileSeriale, comando.Replace(" ", "").Substring(4))
            Return "OK" & vbCr
        End If
        If c.StartsWith("AT") Then Return "OK" & vbCr
        If File.Exists(fileDati) Then
            For Each r In File.ReadAllLines(fileDati)
                If r.StartsWith("#") OrElse Not r.Contains(vbTab) Then Continue For
                Dim campi = r.Split(New Char() {ChrW(9)}, 2)
                If campi(0).Replace(" ", "").ToUpperInvariant() = c Then
                    Dim alternative = campi(1).Trim.Split("|"c)
                    Dim turno = If(turni.ContainsKey(c), turni(c), 0)
                    turni(c) = turno + 1
                    Return alternative(turno Mod alternative.Length).Trim.Replace("\r", vbCr) & vbCr
                End If
            Next
        End If
        Return "?" & vbCr
    End Function
End Module
