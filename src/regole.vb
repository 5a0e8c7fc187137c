''' <summary>
''' Decoding rules named in the formulas of funzioni_comandi_regole ([HEXTODEC], [POSIZIONEHEX], ...)
''' and the byte arithmetic of the simulation buttons. Hex input may hold spaces; an input that
''' is not hex comes back unchanged.
''' </summary>
Public Class regole

    'Il valore esadecimale come numero decimale senza segno: "1AF8" dà "6904"
    Public Shared Function HexToDec(ByVal valore As String) As String
        Dim numero As Long
        If Not LeggiHex(valore, numero) Then Return valore
        Return numero.ToString
    End Function

    'Ogni coppia esadecimale diventa il carattere con quel codice: "41 42" dà "AB"
    Public Shared Function HexToChar(ByVal valore As String) As String
        Try
            Return generale.converti_hex_tochar(valore)
        Catch ex As Exception
            Return valore
        End Try
    End Function

    'Come HexToChar ma tiene solo i caratteri ASCII stampabili (da 20 a 7E): "00 41 0D 42" dà "AB"
    Public Shared Function HexToAscii(ByVal valore As String) As String
        Dim pulito As String = valore.Replace(" ", "")
        Dim risposta As String = ""
        Dim codice As Integer
        If pulito.Length Mod 2 <> 0 OrElse Not pulito.All(AddressOf Uri.IsHexDigit) Then Return valore
        For i As Integer = 0 To pulito.Length - 2 Step 2
            codice = Convert.ToInt32(pulito.Substring(i, 2), 16)
            If codice >= &H20 And codice <= &H7E Then risposta = risposta & ChrW(codice)
        Next
        Return risposta
    End Function

    'Il valore esadecimale come posizione con segno (complemento a due sulla sua larghezza): "FFCE" dà "-50"
    Public Shared Function PosizioneHex(ByVal valore As String) As String
        Dim numero As Long
        Dim pulito As String = valore.Replace(" ", "")
        If Not LeggiHex(pulito, numero) OrElse pulito.Length > 15 Then Return valore
        If numero >= (1L << (pulito.Length * 4 - 1)) Then numero = numero - (1L << (pulito.Length * 4))
        Return numero.ToString
    End Function

    'La posizione con segno dei byte indicati da range "inizio;lunghezza" in cifre: ("0A0BFFCE", "4;4") dà "-50"
    Public Shared Function PosizioneHexRange(ByVal valore As String, ByVal range As String) As String
        Return PosizioneHex(generale.componi_string_range(valore, range))
    End Function

    'La posizione con segno delle prime tre cifre esadecimali (12 bit): "FCEA" dà "-50"
    Public Shared Function PosizioneHexRangeTreCifre(ByVal valore As String) As String
        Dim pulito As String = valore.Replace(" ", "")
        If pulito.Length < 3 Then Return valore
        Return PosizioneHex(pulito.Substring(0, 3))
    End Function

    'Posizione dei sensori Delphi 2012: (valore senza segno - offset) * fattore: ("0226", "500", "0.5") dà "25"
    Public Shared Function PosizioneHexdelphi2012(ByVal valore As String, ByVal offset As String, ByVal fattore As String) As String
        Dim numero As Long
        If Not LeggiHex(valore, numero) Then Return valore
        Return ((numero - Val(offset)) * Val(fattore)).ToString
    End Function

    'Posizione dei sensori Delphi 3: posizione con segno delle cifre del range "inizio;lunghezza" * fattore: ("00FFCE", "2;4", "0.5") dà "-25"
    Public Shared Function PosizioneHexdelphi3(ByVal valore As String, ByVal range As String, ByVal fattore As String) As String
        Dim posizione As String = PosizioneHexRange(valore, range)
        If Not IsNumeric(posizione) Then Return posizione
        Return (CLng(posizione) * Val(fattore)).ToString
    End Function

    'Nelle formule combinate: la posizione con segno delle cifre del range "inizio;lunghezza"
    Public Shared Function posizione_range_byte_hex(ByVal valore As String, ByVal range As String) As String
        Return PosizioneHexRange(valore, range)
    End Function

    'Somma al valore esadecimale un passo con segno e tiene la sua larghezza, girando oltre i limiti: ("0A", "-1") dà "09", ("FF", "1") dà "00"
    Public Shared Function ValoreHexAdd(ByVal valore As String, ByVal passo As String) As String
        Dim numero As Long
        Dim pulito As String = valore.Replace(" ", "")
        If Not LeggiHex(pulito, numero) OrElse pulito.Length > 15 Then Return valore
        Dim modulo As Long = 1L << (pulito.Length * 4)
        numero = ((numero + CLng(Val(passo))) Mod modulo + modulo) Mod modulo
        Return numero.ToString("X" & pulito.Length)
    End Function

    'Legge un esadecimale (spazi ammessi) in un numero; False se non lo è
    Private Shared Function LeggiHex(ByVal valore As String, ByRef numero As Long) As Boolean
        Dim pulito As String = If(valore, "").Replace(" ", "")
        Return pulito <> "" AndAlso Long.TryParse(pulito, Globalization.NumberStyles.AllowHexSpecifier, Globalization.CultureInfo.InvariantCulture, numero)
    End Function

End Class
