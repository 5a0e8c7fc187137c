' The decoding rules: regole and the generale functions that turn an adapter answer into a value.
Public Class DecodificaTests

    ''' <summary>
    ''' Builds a one-row rule table whose id 7 and id_funzione 10 are the keys that the stato rows
    ''' further down match on; only formula and valuta_matematica change from test to test.
    ''' </summary>
    Private Shared Function Regola(formula As String, valuta As Boolean) As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("id_funzione", GetType(Integer))
        dt.Columns.Add("formula")
        dt.Columns.Add("valuta_matematica", GetType(Boolean))
        ' Rows.Add returns the new row still attached to its table, so the functions under test
        ' can read its columns by name.
        Return dt.Rows.Add(7, 10, formula, valuta)
    End Function

    <Fact>
    Public Sub Regole_convertono_hex_in_valori()
        ' Spaces are ignored: 0x1AF8 = 4096 + 10*256 + 15*16 + 8 = 6904, while a non-hex answer
        ' such as NO DATA comes back as it is.
        Assert.Equal("6904", regole.HexToDec("1A F8"))
        Assert.Equal("NO DATA", regole.HexToDec("NO DATA"))
        Assert.Equal("AB", regole.HexToChar("41 42"))
        ' Bytes 00 and 0D are expected to drop out, leaving only 0x41 and 0x42.
        Assert.Equal("AB", regole.HexToAscii("00 41 0D 42"))
        ' A VIN is 17 bytes, longer than any number: decoded pair by pair all the same.
        Assert.Equal("ZFA19900005123456", regole.HexToAscii("00 5A 46 41 31 39 39 30 30 30 30 35 31 32 33 34 35 36"))
        ' A pair that is not hex, here 4G, makes the whole input come back unchanged.
        Assert.Equal("5A 4G", regole.HexToAscii("5A 4G"))
        ' Four hex digits read as signed 16-bit: 0xFFCE = 65486, and 65486 - 65536 = -50.
        Assert.Equal("-50", regole.PosizioneHex("FFCE"))
        Assert.Equal("50", regole.PosizioneHex("0032"))
        ' The range "4;4" is a start index and a length in characters, so FFCE is taken out of
        ' 0A0BFFCE.
        Assert.Equal("-50", regole.PosizioneHexRange("0A0BFFCE", "4;4"))
        Assert.Equal("-50", regole.posizione_range_byte_hex("0A0BFFCE", "4;4"))
        ' FCE read as a signed 12-bit value gives 4046 - 4096 = -50, which matches the expected
        ' result.
        Assert.Equal("-50", regole.PosizioneHexRangeTreCifre("FCEA"))
        ' 0x0226 = 550, then (550 - 500) * 0.5 = 25, which matches the offset and factor
        ' arguments.
        Assert.Equal("25", regole.PosizioneHexdelphi2012("0226", "500", "0.5"))
        ' The range "2;4" gives FFCE = -50, and the factor 0.5 brings it to -25.
        Assert.Equal("-25", regole.PosizioneHexdelphi3("00FFCE", "2;4", "0.5"))
    End Sub

    <Fact>
    Public Sub ValoreHexAdd_tiene_la_larghezza_e_gira_ai_limiti()
        ' The result keeps the digit count of the input and wraps around at its limits: FF + 1
        ' gives 00, and 0000 - 1 gives FFFF.
        Assert.Equal("0B", regole.ValoreHexAdd("0A", "1"))
        Assert.Equal("09", regole.ValoreHexAdd("0A", "-1"))
        Assert.Equal("00", regole.ValoreHexAdd("FF", "1"))
        Assert.Equal("FFFF", regole.ValoreHexAdd("0000", "-1"))
        ' The addition carries in hex, so 900A + 6 = 9010.
        Assert.Equal("9010", regole.ValoreHexAdd("900A", "6"))
    End Sub

    <Fact>
    Public Sub Componi_string_sceglie_byte_e_caratteri()
        ' Positions are 0-based: on bytes 41 0C 1A F8, "2;3" picks 1A and F8. With True, positions
        ' count single characters instead, so "0;2" on ABCD picks A and C.
        Assert.Equal("1AF8", generale.componi_string("41 0C 1A F8", "2;3", 0, False))
        Assert.Equal("AC", generale.componi_string("ABCD", "0;2", 0, True))
        ' A position past the end gives back the whole answer without spaces.
        Assert.Equal("410C", generale.componi_string("41 0C", "5", 0, False))
        ' The range works on the answer with spaces taken out: 410C1AF8 from index 2 for 4
        ' characters gives 0C1A, and a start past the end returns the whole answer.
        Assert.Equal("0C1A", generale.componi_string_range("41 0C 1A F8", "2;4"))
        Assert.Equal("410C", generale.componi_string_range("410C", "9;4"))
    End Sub

    <Fact>
    Public Sub GetComandiParentesi_lascia_uno_slot_vuoto_in_fondo()
        ' Each bracketed name goes into the array in order, and one extra Nothing slot follows; a
        ' formula without brackets gives only that slot.
        Assert.Equal(New String() {"HEXTODEC", Nothing}, generale.GetComandiParentesi("[HEXTODEC]*2"))
        Assert.Equal(New String() {"A", "B", Nothing}, generale.GetComandiParentesi("[A]*[B]"))
        Assert.Equal(New String() {Nothing}, generale.GetComandiParentesi("1+1"))
    End Sub

    <Fact>
    Public Sub Calcolacomando_sceglie_la_conversione_dal_nome()
        ' The name is matched without regard to case, as hextochar shows.
        Assert.Equal("6904", generale.Calcolacomando("HEXTODEC", New String() {"1AF8"}))
        Assert.Equal("AB", generale.Calcolacomando("hextochar", New String() {"4142"}))
        Assert.Equal("-50", generale.Calcolacomando("POSIZIONEHEX", New String() {"FFCE"}))
        ' POSIZIONEHEXRANGE also holds POSIZIONEHEX: the later test wins and reads the range.
        Assert.Equal("-50", generale.Calcolacomando("POSIZIONEHEXRANGE", New String() {"0A0BFFCE", "4;4"}))
        ' An unknown name or Nothing returns the first argument unchanged.
        Assert.Equal("1AF8", generale.Calcolacomando("SCONOSCIUTO", New String() {"1AF8"}))
        Assert.Equal("1AF8", generale.Calcolacomando(Nothing, New String() {"1AF8"}))
    End Sub

    <Fact>
    Public Sub Applica_foruma_valuta_solo_con_valuta_matematica()
        ' The bracket is replaced by 6904, and 6904 * 0.25 = 1726. With valuta_matematica False,
        ' only the converted value 6904 comes back.
        Assert.Equal("1726", generale.applica_formula("1AF8", Regola("[HEXTODEC]*0.25", True)))
        Assert.Equal("6904", generale.applica_formula("1AF8", Regola("[HEXTODEC]*0.25", False)))
        ' An expression NCalc can't read comes back as the substituted formula.
        Assert.Equal("6904*/", generale.applica_formula("1AF8", Regola("[HEXTODEC]*/", True)))
    End Sub

    <Fact>
    Public Sub Applicata_formulacombinata_sostituisce_i_nomi_delle_regole()
        Dim risultati As New DataTable
        risultati.Columns.Add("nome")
        risultati.Columns.Add("risultato")
        risultati.Rows.Add("RPM", "1726")
        risultati.Rows.Add("RAW", "0A0BFFCE")
        ' Names in parentheses are matched to the nome column without regard to case, so 1726 * 2
        ' = 3452. Without evaluation, the substituted text 1726*2 is returned.
        Assert.Equal("3452", generale.applicata_formulacombinata(risultati, "(rpm)*2", True))
        Assert.Equal("1726*2", generale.applicata_formulacombinata(risultati, "(rpm)*2", False))
        ' A bracketed conversion can take arguments: (RAW) becomes 0A0BFFCE, and then range 4;4
        ' gives FFCE = -50.
        Assert.Equal("-50", generale.applicata_formulacombinata(risultati, "[POSIZIONEHEXRANGE((RAW),4;4)]", True))
        Assert.Equal("-25", generale.applicata_formulacombinata(risultati, "[POSIZIONERANGEDELPHI3((RAW),4;4,0.5)]", True))
        risultati.Rows.Add("POS", "0226")
        Assert.Equal("25", generale.applicata_formulacombinata(risultati, "[POSIZIONEDELPHI2012((POS),500,0.5)]", True))
    End Sub

    <Fact>
    Public Sub Pulisci_stringa_risposta_toglie_a_capo_e_stringhe_di_bonifica()
        Dim bonifica As New DataTable
        bonifica.Columns.Add("comando", GetType(Integer))
        bonifica.Columns.Add("funzione", GetType(Integer))
        bonifica.Columns.Add("stringa")
        bonifica.Rows.Add(5, 10, "41 0C ")
        ' Rows are chosen by comando 5 and funzione 10. The cleanup string is removed even though
        ' the answer is lowercase, and the expected result comes back uppercase.
        Assert.Equal("1A F8", generale.pulisci_stringa_risposta("5", "10", bonifica, "41 0c 1a f8" & vbCrLf))
        ' Without cleanup rows the case stays and only CR LF and lone CR go.
        Assert.Equal("41 0c" & vbLf, generale.pulisci_stringa_risposta("6", "10", bonifica, "41 0c" & vbCr & vbLf & vbLf))
    End Sub

    <Fact>
    Public Sub Applica_stato_traduce_la_risposta_o_da_vuoto()
        Dim stato As New DataTable
        stato.Columns.Add("id_funzione", GetType(Integer))
        stato.Columns.Add("regola", GetType(Integer))
        stato.Columns.Add("stringa")
        stato.Columns.Add("output")
        stato.Rows.Add(10, 7, "01", "ACCESO")
        stato.Rows.Add(10, 7, "O'K", "APOSTROFO")
        Dim riga As DataRow = Regola("", False)
        ' The answer is trimmed before it is compared, an apostrophe in the stored string still
        ' matches, and an answer with no matching row gives an empty string.
        Assert.Equal("ACCESO", generale.applica_stato(" 01 ", riga, stato))
        Assert.Equal("APOSTROFO", generale.applica_stato("O'K", riga, stato))
        Assert.Equal("", generale.applica_stato("02", riga, stato))
    End Sub

    <Fact>
    Public Sub Applica_regole_decodifica_una_risposta_con_regole_e_combinazione()
        Dim ds As New DataSet
        Dim r = ds.Tables.Add("funzioni_comandi_regole")
        ' The columns are typed, so Boolean and Integer fields hold real values instead of text.
        For Each c In {"id", "id_funzione"} : r.Columns.Add(c, GetType(Integer)) : Next
        For Each c In {"byte_range", "byte_selezionati", "formula", "nome_regola", "unita_misura"} : r.Columns.Add(c) : Next
        For Each c In {"posizione_char", "stato", "parametro", "simulazione", "valuta_matematica"} : r.Columns.Add(c, GetType(Boolean)) : Next
        ' The rule takes bytes 2 and 3 (1AF8), converts them to 6904, multiplies by 0.25 to get
        ' 1726 and appends the unit rpm; the Boolean fields are posizione_char, stato, parametro,
        ' simulazione and valuta_matematica, in that order.
        r.Rows.Add(1, 10, "0;8", "2;3", "[HEXTODEC]*0.25", "RPM", "rpm", False, False, True, False, True)
        Dim s = ds.Tables.Add("funzioni_regole_stato")
        s.Columns.Add("id_funzione", GetType(Integer)) : s.Columns.Add("regola", GetType(Integer)) : s.Columns.Add("stringa") : s.Columns.Add("output")
        Dim c2 = ds.Tables.Add("funzioni_regole_combinazione")
        c2.Columns.Add("id_funzione", GetType(Integer)) : c2.Columns.Add("formula") : c2.Columns.Add("valuta_matematica", GetType(Boolean)) : c2.Columns.Add("unita_misura")
        Assert.Equal("1726 rpm", generale.applica_regole("410C1AF8", ds, "10", "1", "410C1AF8", Nothing, Nothing, Nothing, Nothing))
        c2.Rows.Add(10, "(RPM)/2", True, "giri")
        ' Once a combination row exists for function 10, its formula (RPM)/2 = 863 and its unit
        ' giri replace the single rule's output. Function 11 has no rules, so it yields an empty
        ' string.
        Assert.Equal("863 giri", generale.applica_regole("410C1AF8", ds, "10", "1", "410C1AF8", Nothing, Nothing, Nothing, Nothing))
        Assert.Equal("", generale.applica_regole("410C1AF8", ds, "11", "1", "410C1AF8", Nothing, Nothing, Nothing, Nothing))
    End Sub

End Class
