Imports SytaVan.CLN__STD

''' <summary>Checking rows by scanning (riscontro), editing and splitting rows.</summary>
Partial Public Class CLERMPICK
    'ubicazione fittizia che la form invia per gli articoli senza ubicazioni
    Private ReadOnly strSenzaUbic As String = "".PadLeft(12, "-"c)
    'separatore dei campi a lunghezza variabile di un EAN128 (FNC1)
    Private ReadOnly strGS As String = Chr(29)

    ''' <summary>
    ''' Reads a scanned code: article code, barcode (BARCODE), load unit (UDC, its first article in the picking; the
    ''' others are queued in dttNextUdC) or EAN128; a call while dttNextUdC has rows takes the next queued article.
    ''' Fills dtrDati and, when given, the phase and size lists and the default phase.
    ''' </summary>
    Public Overridable Function VerificaArticolo(ByVal strCodice As String, ByVal lMagaz As Integer, ByRef bUdC As Boolean, ByVal dtrDati As DataRow,
                                                 ByRef dttFasi As DataTable, ByRef nFase As Integer, ByRef dttTagl As DataTable) As Boolean
        Try
            bUdC = False
            strEAN128Lotto = ""
            strEAN128Matric = ""
            nFaseArticoloDaBarcode = 0

            If dttNextUdC.Rows.Count > 0 Then
                'articolo successivo di un'unita' di carico con piu' articoli
                Dim dtrNext As DataRow = dttNextUdC.Rows(0)
                'la coda resta senza l'articolo preso, che si legge ancora dalla tabella di prima
                Dim dttResto As DataTable = dttNextUdC.Clone
                For i As Integer = 1 To dttNextUdC.Rows.Count - 1
                    dttResto.ImportRow(dttNextUdC.Rows(i))
                Next
                dttNextUdC = dttResto
                bDaMultiUdC = dttNextUdC.Rows.Count > 0
                bUdC = True
                If RigaArticolo(NTSCStr(dtrNext!ud_codart)) Is Nothing Then
                    strArtNoTrovati &= vbCrLf & NTSCStr(dtrNext!ud_codart)
                    Return False
                End If
                Return DatiUdC(dtrNext, lMagaz, dtrDati)
            End If
            bDaMultiUdC = False

            Dim strArt As String = ""
            Dim dQta As Decimal = 1
            Dim dttArt As DataTable = oApp.ApriQuery("SELECT ar_codart FROM ARTICO WHERE codditt = @p0 AND ar_codart = @p1 COLLATE NOCASE", strDittaCorrente, strCodice.Trim)
            If dttArt.Rows.Count > 0 Then
                strArt = NTSCStr(dttArt.Rows(0)!ar_codart)
            Else
                Dim dttBc As DataTable = Barcode(strCodice.Trim)
                Dim bEAN128 As Boolean = False
                If dttBc.Rows.Count = 0 Then
                    Dim dttUdC As DataTable = oApp.ApriQuery("SELECT * FROM UDC WHERE codditt = @p0 AND ud_codudc = @p1 AND ud_bloccata <> 'S' ORDER BY ud_codart",
                                                             strDittaCorrente, strCodice.Trim)
                    Dim strGtin As String = ""
                    If dttUdC.Rows.Count > 0 Then
                        If Not LeggiUdC(dttUdC, lMagaz, bUdC, dtrDati) Then Return False
                        strArt = NTSCStr(dtrDati!strArt)
                    ElseIf LeggiEAN128(TestoConSeparatori(strCodice), strGtin, strEAN128Lotto, strEAN128Matric, dQta) Then
                        dttBc = Barcode(strGtin)
                        bEAN128 = True
                    End If
                End If
                If strArt = "" Then
                    If dttBc.Rows.Count = 0 Then
                        strEAN128Lotto = ""
                        strEAN128Matric = ""
                        ThrowRemoteEvent(New NTSEventArgs("E", "Codice '" & strCodice & "' sconosciuto: non è un articolo, un barcode né un'unità di carico"))
                        Return False
                    End If
                    With dttBc.Rows(0)
                        strArt = NTSCStr(!bc_codart)
                        dtrDati!strBc = NTSCStr(!bc_code)
                        dtrDati!strTagl = NTSCStr(!bc_tagl).Trim
                        nFaseArticoloDaBarcode = NTSCInt(!bc_fase)
                        If Not bEAN128 Then dQta = NTSCDec(!bc_quant)
                    End With
                End If
            End If

            Dim dtrRiga As DataRow = RigaArticolo(strArt)
            If dtrRiga Is Nothing Then
                ThrowRemoteEvent(New NTSEventArgs("E", "L'articolo " & strArt & " non è presente nel picking"))
                Return False
            End If
            If Not bUdC Then
                If Not DatiArticolo(strArt, lMagaz, dtrDati) Then Return False
                dtrDati!dQta = dQta
            End If
            nFase = If(nFaseArticoloDaBarcode > 0, nFaseArticoloDaBarcode, NTSCInt(dtrRiga!mp_fase))

            If dttFasi IsNot Nothing Then
                dttFasi = New DataTable
                dttFasi.Columns.Add("cod", GetType(String))
                dttFasi.Columns.Add("val", GetType(String))
                For Each dtr As DataRow In oApp.ApriQuery("SELECT af_fase, af_descr FROM ARTFASI WHERE codditt = @p0 AND af_codart = @p1 ORDER BY af_fase",
                                                          strDittaCorrente, strArt).Rows
                    dttFasi.Rows.Add(NTSCStr(dtr!af_fase), NTSCStr(dtr!af_fase) & " " & NTSCStr(dtr!af_descr))
                Next
            End If
            If dttTagl IsNot Nothing Then
                dttTagl = New DataTable
                dttTagl.Columns.Add("cod", GetType(String))
                dttTagl.Columns.Add("val", GetType(String))
                Dim dttTab As DataTable = oApp.ApriQuery("SELECT * FROM TABTAGL WHERE codditt = @p0 AND tb_codtagl = @p1", strDittaCorrente, NTSCInt(dtrDati!gesTagl))
                If dttTab.Rows.Count > 0 Then
                    For i As Integer = 1 To 24
                        Dim strTagl As String = NTSCStr(dttTab.Rows(0)("tb_dest" & i.ToString("00"))).Trim
                        If strTagl <> "" Then dttTagl.Rows.Add(strTagl, strTagl)
                    Next
                End If
            End If
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>A load unit: its first article in the picking goes into dtrDati, the articles after it are queued.</summary>
    Private Function LeggiUdC(ByVal dttUdC As DataTable, ByVal lMagaz As Integer, ByRef bUdC As Boolean, ByVal dtrDati As DataRow) As Boolean
        Dim dtrPrimo As DataRow = Nothing
        Dim strMancanti As String = ""
        dttNextUdC = dttUdC.Clone
        For Each dtr As DataRow In dttUdC.Rows
            If dtrPrimo IsNot Nothing Then
                dttNextUdC.ImportRow(dtr)
            ElseIf RigaArticolo(NTSCStr(dtr!ud_codart)) Is Nothing Then
                strMancanti &= vbCrLf & NTSCStr(dtr!ud_codart)
            Else
                dtrPrimo = dtr
            End If
        Next
        If dtrPrimo Is Nothing Then
            ThrowRemoteEvent(New NTSEventArgs("E", "Nessun articolo dell'unità di carico " & NTSCStr(dttUdC.Rows(0)!ud_codudc) & " è presente nel picking:" & strMancanti))
            Return False
        End If
        strArtNoTrovati &= strMancanti
        bDaMultiUdC = dttNextUdC.Rows.Count > 0
        bUdC = True
        Return DatiUdC(dtrPrimo, lMagaz, dtrDati)
    End Function

    ''' <summary>Article, lot and quantity of one article of a load unit into dtrDati.</summary>
    Private Function DatiUdC(ByVal dtrUdC As DataRow, ByVal lMagaz As Integer, ByVal dtrDati As DataRow) As Boolean
        If Not DatiArticolo(NTSCStr(dtrUdC!ud_codart), lMagaz, dtrDati) Then Return False
        dtrDati!dQta = NTSCDec(dtrUdC!ud_quant)
        dtrDati!UdC = NTSCStr(dtrUdC!ud_codudc)
        If NTSCInt(dtrUdC!ud_lotto) <> 0 Then
            dtrDati!lLotto = NTSCInt(dtrUdC!ud_lotto)
            dtrDati!xx_lottox = LottoAlfa(NTSCStr(dtrUdC!ud_codart), NTSCInt(dtrUdC!ud_lotto))
        End If
        Return True
    End Function

    ''' <summary>The article code and which steps it asks for (phase, job order, lot, serial, size, location) into dtrDati.</summary>
    Private Function DatiArticolo(ByVal strArt As String, ByVal lMagaz As Integer, ByVal dtrDati As DataRow) As Boolean
        Dim dtt As DataTable = oApp.ApriQuery("SELECT a.*, m.tb_gestubi FROM ARTICO a LEFT JOIN TABMAGA m ON m.codditt = a.codditt AND m.tb_codmaga = @p2" &
                                              " WHERE a.codditt = @p0 AND a.ar_codart = @p1", strDittaCorrente, strArt, lMagaz)
        If dtt.Rows.Count = 0 Then
            ThrowRemoteEvent(New NTSEventArgs("E", "L'articolo " & strArt & " non esiste"))
            Return False
        End If
        With dtt.Rows(0)
            dtrDati!strArt = NTSCStr(!ar_codart)
            dtrDati!gesFase = NTSCStr(!ar_gesfasi)
            dtrDati!gesComm = NTSCStr(!ar_gescomm)
            dtrDati!gesLotti = NTSCStr(!ar_geslotti)
            dtrDati!gesMatr = NTSCStr(!ar_gesmatr)
            dtrDati!gesTagl = NTSCInt(!ar_codtagl)
            'l'ubicazione si chiede solo se la gestiscono sia l'articolo sia il magazzino
            dtrDati!gesUbic = If(NTSCStr(!ar_gesubic) = "S" AndAlso NTSCStr(!tb_gestubi) = "S", "S", "N")
        End With
        Return True
    End Function

    ''' <summary>The BARCODE row of a code (leading zeros aside, so that a GTIN-14 finds its EAN-13).</summary>
    Private Function Barcode(ByVal strCodice As String) As DataTable
        Return oApp.ApriQuery("SELECT * FROM BARCODE WHERE codditt = @p0 AND LTRIM(bc_code, '0') = LTRIM(@p1, '0')", strDittaCorrente, strCodice)
    End Function

    ''' <summary>
    ''' The scanned text with its FNC1 separators: the reader sends them as Ctrl+], which the text box drops but the key
    ''' buffer strEAN128Barcode keeps. The text as it is when the buffer does not match it key for key.
    ''' </summary>
    Private Function TestoConSeparatori(ByVal strCodice As String) As String
        Dim strRis As String = ""
        Dim nCar As Integer = 0
        Dim bCtrl As Boolean = False
        For Each strTasto As String In strEAN128Barcode.Split("§"c)
            Select Case strTasto
                Case "", "Return", "Enter", "ShiftKey", "Capital", "CapsLock", "Menu"
                Case "ControlKey"
                    bCtrl = True
                Case Else
                    If bCtrl Then
                        strRis &= strGS
                    ElseIf nCar < strCodice.Length Then
                        strRis &= strCodice.Chars(nCar)
                        nCar += 1
                    Else
                        Return strCodice
                    End If
                    bCtrl = False
            End Select
        Next
        If nCar <> strCodice.Length Then Return strCodice
        Return strRis
    End Function

    ''' <summary>
    ''' Reads a GS1-128 code (raw, with FNC1 separators, or written with the identifiers in brackets): GTIN (01/02),
    ''' lot (10), serial (21), count (30/37). False when it is not one.
    ''' </summary>
    Private Function LeggiEAN128(ByVal strCodice As String, ByRef strGtin As String, ByRef strLotto As String, ByRef strMatr As String,
                                 ByRef dQta As Decimal) As Boolean
        Dim s As String = strCodice.Trim
        If s.StartsWith("]C1") Then s = s.Substring(3)
        s = s.Replace("(", strGS).Replace(")", "").TrimStart(strGS.Chars(0))
        Dim nPos As Integer = 0
        Do While nPos < s.Length
            If nPos + 2 > s.Length Then Return False
            Dim strAI As String = s.Substring(nPos, 2)
            Dim nLung As Integer = 0     'lunghezza fissa del dato, 0 = variabile fino al separatore
            Select Case strAI
                Case "00" : nLung = 18
                Case "01", "02" : nLung = 14
                Case "11", "12", "13", "15", "16", "17" : nLung = 6
                Case "10", "21", "30", "37"
                Case "31", "32", "33", "34", "35", "36"
                    strAI = s.Substring(nPos, Math.Min(4, s.Length - nPos))
                    nLung = 6
                Case Else : Return False
            End Select
            nPos += strAI.Length
            Dim nFine As Integer
            If nLung > 0 Then
                nFine = nPos + nLung
                If nFine > s.Length Then Return False
            Else
                nFine = s.IndexOf(strGS, nPos)
                If nFine < 0 Then nFine = s.Length
            End If
            Dim strDato As String = s.Substring(nPos, nFine - nPos)
            Select Case strAI
                Case "01", "02" : strGtin = strDato
                Case "10" : strLotto = strDato
                Case "21" : strMatr = strDato
                Case "30", "37"
                    If Not IsNumeric(strDato) Then Return False
                    dQta = CDec(strDato)
            End Select
            nPos = nFine
            If nPos < s.Length AndAlso s.Chars(nPos) = strGS.Chars(0) Then nPos += 1
        Loop
        Return strGtin <> ""
    End Function

    ''' <summary>The first picking row (of dsShared) of the article, Nothing when the picking does not hold it.</summary>
    Private Function RigaArticolo(ByVal strArt As String) As DataRow
        For Each dtr As DataRow In dsShared.Tables("MOVPIC").Rows
            If NTSCStr(dtr!mp_codart) = strArt Then Return dtr
        Next
        Return Nothing
    End Function

    ''' <summary>The alphanumeric text of a lot id of an article.</summary>
    Private Function LottoAlfa(ByVal strCodart As String, ByVal lLotto As Integer) As String
        Dim dtt As DataTable = oApp.ApriQuery("SELECT alo_lottox FROM ANALOTTI WHERE codditt = @p0 AND alo_codart = @p1 AND alo_lotto = @p2",
                                              strDittaCorrente, strCodart, lLotto)
        If dtt.Rows.Count = 0 Then Return ""
        Return NTSCStr(dtt.Rows(0)!alo_lottox)
    End Function

    Private Function SenzaUbicazione(ByVal strUbic As String) As Boolean
        Return strUbic.Trim(" "c, "_"c, "-"c) = ""
    End Function

    ''' <summary>
    ''' True when the picking row can take the scan in dtrDati: same article, not yet complete, and phase, job order,
    ''' lot, serial and size as entered (a row without lot, serial or size takes any). With strUbic, a row already
    ''' started stays on the location it was started from.
    ''' </summary>
    Private Function RigaCompatibile(ByVal dtr As DataRow, ByVal dtrDati As DataRow, ByVal strUbic As String) As Boolean
        If dtr.RowState = DataRowState.Deleted OrElse dtr.RowState = DataRowState.Detached Then Return False
        If NTSCStr(dtr!mp_codart) <> NTSCStr(dtrDati!strArt) Then Return False
        If NTSCDec(dtr!mp_quantriscr) >= NTSCDec(dtr!mp_quant) Then Return False
        If NTSCInt(dtrDati!lFase) <> -1 AndAlso NTSCInt(dtr!mp_fase) <> NTSCInt(dtrDati!lFase) Then Return False
        If NTSCInt(dtrDati!lComm) <> -1 AndAlso NTSCInt(dtr!mp_commeca) <> NTSCInt(dtrDati!lComm) Then Return False
        If NTSCInt(dtrDati!lLotto) > 0 AndAlso Not bCambioAutoLotto AndAlso NTSCInt(dtr!mp_lotto) <> 0 AndAlso
           NTSCInt(dtr!mp_lotto) <> NTSCInt(dtrDati!lLotto) Then Return False
        If NTSCStr(dtrDati!strMatr).Trim <> "" AndAlso NTSCStr(dtr!mp_matric).Trim <> "" AndAlso
           NTSCStr(dtr!mp_matric).Trim <> NTSCStr(dtrDati!strMatr).Trim Then Return False
        If NTSCStr(dtrDati!strTagl).Trim <> "" AndAlso NTSCStr(dtr!mp_tctaglia).Trim <> "" AndAlso
           NTSCStr(dtr!mp_tctaglia).Trim <> NTSCStr(dtrDati!strTagl).Trim Then Return False
        If strUbic IsNot Nothing AndAlso Not SenzaUbicazione(strUbic) AndAlso NTSCDec(dtr!mp_quantriscr) > 0 AndAlso
           Not SenzaUbicazione(NTSCStr(dtr!mp_ubicaz)) AndAlso NTSCStr(dtr!mp_ubicaz).Trim <> strUbic.Trim Then Return False
        Return True
    End Function

    ''' <summary>Marks a load unit as picked: it is not read again.</summary>
    Public Overridable Sub BloccaUdC(ByVal strUdC As String)
        Try
            oApp.EseguiSQL("UPDATE UDC SET ud_bloccata = 'S' WHERE codditt = @p0 AND ud_codudc = @p1", strDittaCorrente, strUdC.Trim)
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    ''' <summary>The lot id of an article from its alphanumeric lot or from the id itself.</summary>
    Public Overridable Function VerificaLotto(ByVal strLotto As String, ByVal strCodart As String, ByRef lLotto As Integer) As Boolean
        Try
            Dim dtt As DataTable = oApp.ApriQuery("SELECT alo_lotto FROM ANALOTTI WHERE codditt = @p0 AND alo_codart = @p1" &
                                                  " AND (alo_lottox = @p2 OR CAST(alo_lotto AS TEXT) = @p2) ORDER BY CASE WHEN alo_lottox = @p2 THEN 0 ELSE 1 END",
                                                  strDittaCorrente, strCodart, strLotto.Trim)
            If dtt.Rows.Count = 0 Then
                ThrowRemoteEvent(New NTSEventArgs("E", "Il lotto '" & strLotto.Trim & "' non esiste per l'articolo " & strCodart))
                Return False
            End If
            lLotto = NTSCInt(dtt.Rows(0)!alo_lotto)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function VerificaLottoInGriglia(ByVal dttDati As DataTable, ByVal lLotto As Integer) As Boolean
        Try
            For Each dtr As DataRow In dsShared.Tables("MOVPIC").Rows
                If RigaCompatibile(dtr, dttDati.Rows(0), Nothing) Then Return True
            Next
            ThrowRemoteEvent(New NTSEventArgs("E", "Il lotto '" & NTSCStr(dttDati.Rows(0)!xx_lottox) & "' non è da prelevare per l'articolo " & NTSCStr(dttDati.Rows(0)!strArt)))
            Return False
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function VerificaMatricolaInGriglia(ByVal dttDati As DataTable) As Boolean
        Try
            Dim dtrDati As DataRow = dttDati.Rows(0)
            Dim dtt As DataTable = oApp.ApriQuery("SELECT mp_riga FROM MOVPIC WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_codart = @p2 AND mp_matric = @p3" &
                                                  " AND mp_quantriscr > 0", strDittaCorrente, lIdPickCorr, NTSCStr(dtrDati!strArt), NTSCStr(dtrDati!strMatr).Trim)
            If dtt.Rows.Count > 0 Then
                ThrowRemoteEvent(New NTSEventArgs("E", "La matricola '" & NTSCStr(dtrDati!strMatr).Trim & "' è già stata riscontrata"))
                Return False
            End If
            For Each dtr As DataRow In dsShared.Tables("MOVPIC").Rows
                If RigaCompatibile(dtr, dtrDati, Nothing) Then Return True
            Next
            ThrowRemoteEvent(New NTSEventArgs("E", "La matricola '" & NTSCStr(dtrDati!strMatr).Trim & "' non è da prelevare per l'articolo " & NTSCStr(dtrDati!strArt)))
            Return False
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' Checks a location of warehouse lMagaz and gives back its code as the warehouse writes it; the placeholder of the
    ''' articles without locations becomes the blank location their stock is kept at.
    ''' </summary>
    Public Overridable Function TrascoUbicaz(ByRef strUbic As String, ByVal lMagaz As Integer) As Boolean
        Try
            If strUbic = strSenzaUbic Then
                strUbic = ""
                Return True
            End If
            Dim dtt As DataTable = oApp.ApriQuery("SELECT ub_ubicaz FROM ANAUBIC WHERE codditt = @p0 AND ub_magaz = @p1 AND ub_ubicaz = @p2 COLLATE NOCASE",
                                                  strDittaCorrente, lMagaz, strUbic.Trim)
            If dtt.Rows.Count = 0 Then
                ThrowRemoteEvent(New NTSEventArgs("E", "L'ubicazione '" & strUbic.Trim & "' non esiste nel magazzino " & lMagaz))
                Return False
            End If
            strUbic = NTSCStr(dtt.Rows(0)!ub_ubicaz)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' The picking row that takes the scan read at location strUbic (the focused row first); Nothing when none does.
    ''' A row with pieces checked into a package other than the one in use gives the rest to a new row, which takes the scan.
    ''' </summary>
    Public Overridable Function VerificaUbicazioneInGriglia(ByVal strUbic As String, ByVal dttDati As DataTable, ByRef dtrSelected As DataRow,
                                                            ByVal dtrCorrente As DataRow) As Boolean
        Try
            dtrSelected = Nothing
            If dtrCorrente IsNot Nothing AndAlso RigaCompatibile(dtrCorrente, dttDati.Rows(0), strUbic) Then
                dtrSelected = dtrCorrente
            Else
                For Each dtr As DataRow In dsShared.Tables("MOVPIC").Rows
                    If RigaCompatibile(dtr, dttDati.Rows(0), strUbic) Then
                        dtrSelected = dtr
                        Exit For
                    End If
                Next
            End If
            'i pezzi gia' riscontrati in un altro pacco restano nel loro pacco: il resto della riga prosegue in una riga sua
            If dtrSelected IsNot Nothing AndAlso NTSCDec(dtrSelected!mp_quantriscr) > 0 AndAlso NTSCStr(dtrSelected!mp_pacco) <> "" AndAlso
               NTSCStr(dtrSelected!mp_pacco) <> strPaccoGlob Then
                dtrSelected = NuovaRigaDa(dtrSelected, NTSCDec(dtrSelected!mp_quant) - NTSCDec(dtrSelected!mp_quantriscr))
                Return SalvaMov()
            End If
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' The location to pick the scanned article from: where its row was started, else UbicazioneProposta, else the
    ''' location on the note.
    ''' </summary>
    Public Overridable Sub UbicazioneConsigliata(ByVal lMagaz As Integer, ByVal dtrDati As DataRow, ByRef strUbicConsigliata As String)
        Try
            strUbicConsigliata = "Ubicazione"
            For Each dtr As DataRow In dsShared.Tables("MOVPIC").Rows
                If RigaCompatibile(dtr, dtrDati, Nothing) Then
                    Dim strUbic As String = ""
                    If NTSCDec(dtr!mp_quantriscr) > 0 Then strUbic = NTSCStr(dtr!mp_ubicaz).Trim
                    If strUbic = "" Then strUbic = UbicazioneProposta(lMagaz, dtr)
                    If strUbic = "" Then strUbic = NTSCStr(dtr!mp_ubicaz).Trim
                    If strUbic <> "" Then strUbicConsigliata = "Ubicazione: " & strUbic
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the scan in dttDati to the picking row (checked quantity, location, lot, serial, size, phase, job order,
    ''' package) in memory; the caller saves. A serial on a row of more than one piece takes one piece, the rest goes to
    ''' a new row.
    ''' </summary>
    Public Overridable Sub DaDatiAPick(ByVal dtrSelected As DataRow, ByVal strPacco As String, ByVal lMagaz As Integer, ByVal dttDati As DataTable)
        Try
            Dim dtrDati As DataRow = dttDati.Rows(0)
            Dim dQta As Decimal = NTSCDec(dtrDati!dQta)
            With dtrSelected
                If NTSCStr(dtrDati!strMatr).Trim <> "" AndAlso NTSCStr(!mp_matric).Trim = "" AndAlso NTSCDec(!mp_quant) > 1 Then
                    NuovaRigaDa(dtrSelected, NTSCDec(!mp_quant) - 1)
                End If
                'con il resoconto prima del riscontro la form ha gia' scritto il totale confermato
                If Not bResocontoPrimaRiscontro Then
                    !mp_quantriscr = Math.Min(NTSCDec(!mp_quantriscr) + dQta, NTSCDec(!mp_quant))
                    If bCompletaResiduoMinoreDi1SeRiscontratoQta1 AndAlso dQta = 1 AndAlso NTSCDec(!mp_quant) - NTSCDec(!mp_quantriscr) < 1 Then
                        !mp_quantriscr = !mp_quant
                    End If
                End If
                If Not SenzaUbicazione(NTSCStr(dtrDati!strUbic)) Then !mp_ubicaz = NTSCStr(dtrDati!strUbic)
                If NTSCInt(dtrDati!lLotto) > 0 Then
                    !mp_lotto = NTSCInt(dtrDati!lLotto)
                    !mp_codalflot = LottoAlfa(NTSCStr(!mp_codart), NTSCInt(dtrDati!lLotto))
                End If
                If NTSCStr(dtrDati!strMatr).Trim <> "" Then !mp_matric = NTSCStr(dtrDati!strMatr).Trim
                If NTSCStr(dtrDati!strTagl).Trim <> "" Then !mp_tctaglia = NTSCStr(dtrDati!strTagl).Trim
                If NTSCInt(dtrDati!lFase) <> -1 Then !mp_fase = NTSCInt(dtrDati!lFase)
                If NTSCInt(dtrDati!lComm) <> -1 Then !mp_commeca = NTSCInt(dtrDati!lComm)
                !mp_pacco = NTSCStr(strPacco)
            End With
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the checked quantity of a row for package strPacco and saves it. An article with locations in a warehouse
    ''' with locations is checked by reading its location first, unless bConsentiModificaQtaArtUbic.
    ''' </summary>
    Public Overridable Function VerificoQtaCorretta(ByVal strPacco As String, ByVal strQta As String, ByVal dtr As DataRow) As Boolean
        Try
            If Not bConsentiModificaQtaArtUbic AndAlso NTSCDec(dtr!mp_quantriscr) = 0 Then
                Dim dtt As DataTable = oApp.ApriQuery("SELECT a.ar_gesubic, m.tb_gestubi FROM ARTICO a JOIN TABMAGA m ON m.codditt = a.codditt AND m.tb_codmaga = @p2" &
                                                      " WHERE a.codditt = @p0 AND a.ar_codart = @p1", strDittaCorrente, NTSCStr(dtr!mp_codart), lMaga)
                If dtt.Rows.Count > 0 AndAlso NTSCStr(dtt.Rows(0)!ar_gesubic) = "S" AndAlso NTSCStr(dtt.Rows(0)!tb_gestubi) = "S" Then
                    ThrowRemoteEvent(New NTSEventArgs("E", "Articolo con ubicazioni: la quantità si modifica dopo il riscontro dell'ubicazione"))
                    Return False
                End If
            End If
            dtr!mp_quantriscr = NTSCDec(strQta)
            If NTSCDec(strQta) > 0 Then dtr!mp_pacco = NTSCStr(strPacco)
            Return SalvaMov()
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' Splits dQta off the row into a new row (the highest mp_riga of the picking), saves both and reloads the picking
    ''' into dsPick. Nothing to split (dQta not above 0) is no error.
    ''' </summary>
    Public Overridable Function Spezza(ByVal dtr As DataRow, ByVal dQta As Decimal, ByVal strFiltro As String, ByVal strPacco As String,
                                       ByRef dsPick As DataSet) As Boolean
        Try
            If dQta <= 0 Then Return True
            Dim lIdPick As Integer = NTSCInt(dtr!mp_idpick)
            NuovaRigaDa(dtr, dQta)
            If Not SalvaMov() Then Return False
            Return ApriPick(lIdPick, strFiltro, strPacco, dsPick)
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' Moves dQta of the row into a new row added to its table (not saved): the row keeps what it has checked up to its
    ''' new quantity, the rest of the checked quantity goes with the new row, which leaves the package when it has none.
    ''' </summary>
    Private Function NuovaRigaDa(ByVal dtr As DataRow, ByVal dQta As Decimal) As DataRow
        Dim dtt As DataTable = dtr.Table
        Dim lRiga As Integer = NTSCInt(oApp.ApriQuery("SELECT COALESCE(MAX(mp_riga), 0) AS xx_riga FROM MOVPIC WHERE codditt = @p0 AND mp_idpick = @p1",
                                                      strDittaCorrente, dtr!mp_idpick).Rows(0)!xx_riga)
        lRiga = Math.Max(lRiga, NTSCInt(dtt.Compute("MAX(mp_riga)", ""))) + 1
        Dim dRiscr As Decimal = Math.Min(NTSCDec(dtr!mp_quantriscr), NTSCDec(dtr!mp_quant) - dQta)
        Dim dtrNew As DataRow = dtt.NewRow
        dtrNew.ItemArray = dtr.ItemArray
        dtrNew!mp_riga = lRiga
        dtrNew!mp_quant = dQta
        dtrNew!mp_quantriscr = NTSCDec(dtr!mp_quantriscr) - dRiscr
        dtrNew!mp_colli = 0
        dtrNew!mp_colliriscr = 0
        If NTSCDec(dtrNew!mp_quantriscr) = 0 Then dtrNew!mp_pacco = ""
        dtr!mp_quant = NTSCDec(dtr!mp_quant) - dQta
        dtr!mp_quantriscr = dRiscr
        dtt.Rows.Add(dtrNew)
        Return dtrNew
    End Function
End Class
