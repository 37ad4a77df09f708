''' <summary>
''' Entity of the picking screen: it keeps the current picking (id, company, warehouse and the DataSet it hands
''' the form) between calls, and reads and writes the database through the connection of CLE__APP.
''' The members are split over the CLERMPICK.*.vb files by job.
''' </summary>
Partial Public Class CLERMPICK
    Inherits CLE__BASE

#Region "Stato e opzioni"
    'opzioni impostate dalla form all'attivazione
    Public lRefresh As Integer = 100
    Public bUsaNumeroPacchiComeColli As Boolean = False
    Public bCambioAutoLotto As Boolean = False
    Public bConsideraMovInCorso As Boolean = False
    Public bControllaEsistenzaUbic As Boolean = False
    Public bCreaDocumento As Boolean = False
    Public bStampaDoc As Boolean = False
    Public strSerieDDT As String = " "
    Public strSerieFattura As String = " "
    Public strSerieCorrispettivo As String = " "
    Public bUltimoCarico As Boolean = False
    Public bResocontoDopoRiscontro As Boolean = False
    Public bResocontoPrimaRiscontro As Boolean = False
    Public bConsentiModificaQtaArtUbic As Boolean = False
    Public bRiportaPesoColliNota As Boolean = False
    Public bProponiUbicStock As Boolean = False
    Public bAssegnaPerRiga As Boolean = False
    Public bCompletaResiduoMinoreDi1SeRiscontratoQta1 As Boolean = False
    Public bExtended As Boolean = False

    'stato del picking corrente
    Public lMaga As Integer = 0
    ''' <summary>
    ''' Holds the picking in use. CreaUdC (after a successful claim), ApriUdC and ApriPick set it.
    ''' CreaNuovoPacco attaches new packs to it, so one of those three must run before
    ''' CreaNuovoPacco.
    ''' </summary>
    Public lIdPickCorr As Integer = 0
    ''' <summary>
    ''' The same DataSet instance is handed to the form by every ApriPick. Init adds its two tables,
    ''' CaricaTabella refills them in place, and SalvaTest and SalvaMov write back only the rows
    ''' whose RowState shows a change.
    ''' </summary>
    Public dsShared As New DataSet
    ''' <summary>
    ''' Set by ApriPick by comparing the MOVPIC row count with lRefresh. With the default of 100,
    ''' 100 rows give True and 101 give False.
    ''' </summary>
    Public bPocheRighe As Boolean = True
    ''' <summary>
    ''' Pack last passed to ApriPick. An empty value means the MOVPIC rows are not filtered by pack.
    ''' </summary>
    Public strPaccoGlob As String = ""
    Public strWhereGlob As String = ""
    Public dttMaga As DataTable = Nothing

    'stato del riscontro (unita' di carico e barcode EAN128)
    Public dttNextUdC As New DataTable
    Public bDaMultiUdC As Boolean = False
    Public strArtNoTrovati As String = ""
    Public strEAN128Barcode As String = ""
    Public strEAN128Lotto As String = ""
    Public strEAN128Matric As String = ""
    Public nFaseArticoloDaBarcode As Integer = 0
#End Region

    Public Overrides Function Init(ByRef App As CLE__APP, ByRef oScriptEngine As Object, ByRef oCleLbmenu As Object,
                                   ByVal strTabella As String, ByVal bRemoting As Boolean, ByVal strRemoteServer As String,
                                   ByVal strRemotePort As String) As Boolean
        ' If the base initialisation fails, the two tables are not added and the caller gets
        ' False.
        If Not MyBase.Init(App, oScriptEngine, oCleLbmenu, strTabella, bRemoting, strRemoteServer, strRemotePort) Then Return False
        ' The tables start with no columns. They take their columns from the first CaricaTabella
        ' call on them.
        dsShared.Tables.Add("TESTPIC")
        dsShared.Tables.Add("MOVPIC")
        Return True
    End Function

    Public Overridable Sub InitExt()
    End Sub

    Public Overridable Sub PassaDitta(ByVal strDitta As String)
        ' The company set here is parameter @p0 of every query and statement of the class.
        strDittaCorrente = strDitta
    End Sub

#Region "Liste e apertura del picking"
    Public Overridable Function ListaNuovo(ByRef dtt As DataTable) As Boolean
        Try
            ' Lists free pickings (empty tp_stato). TESTPIC has several rows per picking, so the
            ' subquery keeps only the row with the lowest tp_rigapick, giving one line per
            ' picking.
            dtt = oApp.ApriQuery("SELECT t.tp_idpick AS tb_codpick, v.tb_desvett, a.an_descr1, t.tp_magaz AS tm_magaz, t.tp_tiporkp, t.tp_note," &
                                 " COALESCE(d.dd_cap, a.an_cap) AS xx_cap, COALESCE(d.dd_citta, a.an_citta) AS xx_citta, d.dd_coddest, d.dd_nomdest" &
                                 " FROM TESTPIC t" & JoinAnagrafiche() &
                                 " WHERE t.codditt = @p0 AND t.tp_stato = '' AND t.tp_rigapick = (SELECT MIN(x.tp_rigapick) FROM TESTPIC x" &
                                 " WHERE x.codditt = t.codditt AND x.tp_idpick = t.tp_idpick) ORDER BY t.tp_idpick", strDittaCorrente)
            Return True
        Catch ex As Exception
            ' On error dtt keeps what it held before, the user sees the message and the caller
            ' gets False.
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function ListaApri(ByVal bTuttiOperatori As Boolean, ByRef dtt As DataTable) As Boolean
        Try
            ' Lists pickings already taken (stato 'P'). With bTuttiOperatori @p1 is 1 and every
            ' operator's pickings show; otherwise @p1 is 0 and only rows whose tp_opnomest equals
            ' oApp.Operatore pass.
            dtt = oApp.ApriQuery("SELECT t.tp_idpick AS xx_codpick, v.tb_desvett AS xx_desvett, a.an_descr1 AS xx_descr1, t.tp_opnomest," &
                                 " t.tp_magaz AS xx_magaz, t.tp_tiporkp AS xx_tiporkp, t.tp_note AS xx_note, COALESCE(d.dd_cap, a.an_cap) AS xx_cap1," &
                                 " COALESCE(d.dd_citta, a.an_citta) AS xx_citta1, d.dd_coddest AS xx_coddest, d.dd_nomdest AS xx_nomdest" &
                                 " FROM TESTPIC t" & JoinAnagrafiche() &
                                 " WHERE t.codditt = @p0 AND t.tp_stato = 'P' AND (@p1 = 1 OR t.tp_opnomest = @p2)" &
                                 " AND t.tp_rigapick = (SELECT MIN(x.tp_rigapick) FROM TESTPIC x WHERE x.codditt = t.codditt AND x.tp_idpick = t.tp_idpick)" &
                                 " ORDER BY t.tp_idpick", strDittaCorrente, If(bTuttiOperatori, 1, 0), oApp.Operatore)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Private Function JoinAnagrafiche() As String
        ' The joins are LEFT joins, so a picking with no matching customer, carrier or destination
        ' is still listed with nulls. The list queries take cap and city from the destination when
        ' one exists, otherwise from the customer.
        Return " LEFT JOIN ANAGRA a ON a.codditt = t.codditt AND a.an_conto = t.tp_conto" &
               " LEFT JOIN TABVETT v ON v.codditt = t.codditt AND v.tb_codvett = t.tp_codvett" &
               " LEFT JOIN DESTDIV d ON d.codditt = t.codditt AND d.dd_conto = t.tp_conto AND d.dd_coddest = t.tp_coddest"
    End Function

    Public Overridable Function CreaUdC(ByVal lIdPick As Integer, ByVal bImpacchettaDopo As Boolean) As Boolean
        Try
            'le note come erano prima della presa in carico, per la cancellazione del picking
            If oApp.EseguiSQL("INSERT INTO TESTPICINIZ SELECT * FROM TESTPIC WHERE codditt = @p0 AND tp_idpick = @p1 AND tp_stato = ''", strDittaCorrente, lIdPick) > 0 Then
                oApp.EseguiSQL("INSERT INTO MOVPICINIZ SELECT * FROM MOVPIC WHERE codditt = @p0 AND mp_idpick = @p1", strDittaCorrente, lIdPick)
            End If
            'il picking viene preso in carico dall'operatore: non e' piu' libero
            If oApp.EseguiSQL("UPDATE TESTPIC SET tp_stato = 'P', tp_opnomest = @p2" &
                              " WHERE codditt = @p0 AND tp_idpick = @p1 AND tp_stato = ''", strDittaCorrente, lIdPick, oApp.Operatore) = 0 Then
                ThrowRemoteEvent(New NTSEventArgs("E", "La nota di prelievo è stata presa in carico da un altro operatore"))
                Return False
            End If
            ' Set only after the claim succeeds, so the packs created next belong to this picking.
            lIdPickCorr = lIdPick
            If bImpacchettaDopo Then
                'pacco fittizio del picking: codice negativo, l'id del picking cambiato di segno
                oApp.EseguiSQL("INSERT INTO PACPICK (codditt, pp_idpick, pp_codpacco) VALUES (@p0, @p1, @p2)", strDittaCorrente, lIdPick, CStr(-lIdPick))
                Return True
            End If
            ' A literal is passed, so the code of the first real pack is not returned to the
            ' caller.
            Return CreaNuovoPacco("")
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function ApriUdC(ByVal lIdPick As Integer, ByRef dttCmb As DataTable) As Boolean
        Try
            lIdPickCorr = lIdPick
            ' The CAST sorts codes numerically ("99" before "100"). The negative pack of a picking
            ' packed later comes first.
            Dim dttPac As DataTable = oApp.ApriQuery("SELECT pp_codpacco, pp_despall FROM PACPICK WHERE codditt = @p0 AND pp_idpick = @p1" &
                                                     " ORDER BY CAST(pp_codpacco AS INTEGER)", strDittaCorrente, lIdPick)
            dttCmb = New DataTable
            dttCmb.Columns.Add("cod", GetType(String))
            dttCmb.Columns.Add("val", GetType(String))
            For Each dtrPac As DataRow In dttPac.Rows
                ' cod is the pack code and val is the code plus pallet description, trimmed. Pack
                ' 101 with no description shows as "101".
                dttCmb.Rows.Add(dtrPac!pp_codpacco.ToString, (dtrPac!pp_codpacco.ToString & " " & dtrPac!pp_despall.ToString).Trim)
            Next
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function CreaNuovoPacco(ByRef strNewUdC As String) As Boolean
        Try
            'i codici dei pacchi sono unici per ditta, cosi' un pacco individua il suo picking
            Dim dttMax As DataTable = oApp.ApriQuery("SELECT COALESCE(MAX(CAST(pp_codpacco AS INTEGER)), 99) + 1 AS xx_cod FROM PACPICK" &
                                                     " WHERE codditt = @p0 AND CAST(pp_codpacco AS INTEGER) > 0", strDittaCorrente)
            ' The new code goes back to the caller through the ByRef parameter.
            strNewUdC = dttMax.Rows(0)!xx_cod.ToString
            oApp.EseguiSQL("INSERT INTO PACPICK (codditt, pp_idpick, pp_codpacco) VALUES (@p0, @p1, @p2)", strDittaCorrente, lIdPickCorr, strNewUdC)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function ApriPick(ByVal lIdPick As Integer, ByVal strFiltro As String, ByVal strPacco As String, ByRef dsPick As DataSet) As Boolean
        Try
            Dim strWhere As String = ""
            ' N keeps rows not fully checked, S fully checked rows, R rows with nothing checked,
            ' and M rows with something checked. Any other value adds no filter.
            Select Case strFiltro
                Case "N" : strWhere = " AND mp_quantriscr < mp_quant"
                Case "S" : strWhere = " AND mp_quant <= mp_quantriscr"
                Case "R" : strWhere = " AND mp_quantriscr = 0"
                Case "M" : strWhere = " AND mp_quantriscr > 0"
            End Select
            Dim dttTest As DataTable = oApp.ApriQuery("SELECT * FROM TESTPIC WHERE codditt = @p0 AND tp_idpick = @p1 ORDER BY tp_rigapick", strDittaCorrente, lIdPick)
            ' When the picking has no header rows, lIdPickCorr, lMaga and dsShared are left as
            ' they were.
            If dttTest.Rows.Count = 0 Then
                ThrowRemoteEvent(New NTSEventArgs("E", "Il picking " & lIdPick & " non esiste"))
                Return False
            End If
            lIdPickCorr = lIdPick
            ' The warehouse comes from the first header row and drives the proposed locations
            ' below.
            lMaga = CInt(dttTest.Rows(0)!tp_magaz)
            ' A Nothing pack becomes "", which disables the pack filter of the query.
            strPaccoGlob = If(strPacco, "")
            'righe del pacco in uso, righe non ancora assegnate a un pacco e righe con pezzi ancora da prelevare
            Dim dttMov As DataTable = oApp.ApriQuery("SELECT m.*, a.ar_descr AS xx_descr, a.ar_codnomc AS xx_codnomc FROM MOVPIC m" &
                                                     " LEFT JOIN ARTICO a ON a.codditt = m.codditt AND a.ar_codart = m.mp_codart" &
                                                     " WHERE m.codditt = @p0 AND m.mp_idpick = @p1 AND (@p2 = '' OR m.mp_pacco IN (@p2, '') OR m.mp_quantriscr < m.mp_quant)" & strWhere &
                                                     " ORDER BY m.mp_ubicaz, m.mp_rigapick, m.mp_riga", strDittaCorrente, lIdPick, strPaccoGlob)
            ' Refilled in place, so the form's bindings to dsShared stay valid.
            CaricaTabella(dsShared.Tables("TESTPIC"), dttTest)
            Dim dttPick As DataTable = dsShared.Tables("MOVPIC")
            CaricaTabella(dttPick, dttMov)
            ' The working columns are added on the first opening only; xx_status serves as the
            ' marker that they already exist. CaricaTabella clears rows, not columns, so they
            ' survive later openings.
            If Not dttPick.Columns.Contains("xx_status") Then
                dttPick.Columns.Add("xx_ubica", GetType(String))
                dttPick.Columns.Add("xx_ubicm", GetType(String))
                dttPick.Columns.Add("xx_proposta", GetType(Integer))
                dttPick.Columns.Add("xx_status", GetType(String))
                dttPick.Columns.Add("backcolor_row", GetType(Integer))
            End If
            ' xx_ubicm keeps the row's own location, and xx_ubica gets the location from
            ' UbicazioneProposta, one query per row. xx_proposta numbers the rows from 1 in query
            ' order.
            For i As Integer = 0 To dttPick.Rows.Count - 1
                With dttPick.Rows(i)
                    !xx_ubicm = !mp_ubicaz
                    !xx_ubica = UbicazioneProposta(lMaga, dttPick.Rows(i))
                    !xx_proposta = i + 1
                End With
            Next
            ' Without this, the values just set would leave every row Modified, and SalvaMov would
            ' write them all back.
            dsShared.AcceptChanges()
            bPocheRighe = dttPick.Rows.Count <= lRefresh
            dsPick = dsShared
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' Refills dtt (keeping the instance the form is bound to) with the rows of dttSrc; on the first fill it takes
    ''' the columns of dttSrc, with quantities as Decimal and ids as Integer.
    ''' </summary>
    Protected Sub CaricaTabella(ByVal dtt As DataTable, ByVal dttSrc As DataTable)
        ' Columns are created only for an empty table. LoadDataRow fills by position from
        ' ItemArray, so later sources must keep the same column order. Double becomes Decimal and
        ' Long becomes Integer.
        If dtt.Columns.Count = 0 Then
            For Each dtc As DataColumn In dttSrc.Columns
                Dim tipo As Type = dtc.DataType
                If tipo Is GetType(Double) Then tipo = GetType(Decimal)
                If tipo Is GetType(Long) Then tipo = GetType(Integer)
                dtt.Columns.Add(dtc.ColumnName, tipo)
            Next
        End If
        ' Old rows go first. With True each loaded row is Unchanged, so it is not saved until the
        ' form edits it.
        dtt.Clear()
        dtt.BeginLoadData()
        For Each dtrSrc As DataRow In dttSrc.Rows
            dtt.LoadDataRow(dtrSrc.ItemArray, True)
        Next
        dtt.EndLoadData()
    End Sub

    ''' <summary>
    ''' Location proposed for a picking row: among the locations of warehouse lMaga with stock of the row's article
    ''' (and lot, size, job order where the row has them), the one with most stock, or, with bUltimoCarico, the one
    ''' loaded first; with bProponiUbicStock a location holding the article is proposed even where its stock is not
    ''' positive; with bConsideraMovInCorso the stock is net of what other open pickings have checked there. Blank when
    ''' there is none.
    ''' </summary>
    Protected Function UbicazioneProposta(ByVal lMagaz As Integer, ByVal dtrMov As DataRow) As String
        'movimenti in corso: quantita' gia' riscontrate sulla stessa ubicazione da altri picking presi e non completati
        Dim strQta As String = "(eu_quant - CASE WHEN @p7 = 1 THEN (SELECT COALESCE(SUM(m.mp_quantriscr), 0) FROM MOVPIC m WHERE m.codditt = ESISTUBI.codditt" &
                               " AND m.mp_codart = eu_codart AND m.mp_ubicaz = eu_ubicaz AND m.mp_idpick <> @p8 AND m.mp_idpick IN" &
                               " (SELECT t.tp_idpick FROM TESTPIC t WHERE t.codditt = m.codditt AND t.tp_stato = 'P')) ELSE 0 END)"
        ' A lot of 0, an empty size or a job order of 0 removes that filter; Val turns empty text
        ' into 0. Locations with positive net stock sort first. For example, A with 5 and B with
        ' 12 gives B; with bProponiUbicStock a location at 0 can still appear, after those two.
        ' The picking's own rows are left out of the in-progress sum through @p8.
        Dim dtt As DataTable = oApp.ApriQuery("SELECT eu_ubicaz FROM ESISTUBI WHERE codditt = @p0 AND eu_magaz = @p1 AND eu_codart = @p2" &
                                              " AND eu_ubicaz <> '' AND (@p3 = 0 OR eu_lotto = @p3) AND (@p4 = '' OR eu_tctaglia = @p4)" &
                                              " AND (@p5 = 0 OR eu_commeca = @p5) AND (" & strQta & " > 0 OR @p6 = 1)" &
                                              " ORDER BY CASE WHEN " & strQta & " > 0 THEN 0 ELSE 1 END, " &
                                              If(bUltimoCarico, "eu_dtultcar, eu_ubicaz", strQta & " DESC, eu_ubicaz"),
                                              strDittaCorrente, lMagaz, dtrMov!mp_codart.ToString, Val(dtrMov!mp_lotto.ToString),
                                              dtrMov!mp_tctaglia.ToString.Trim, Val(dtrMov!mp_commeca.ToString), If(bProponiUbicStock, 1, 0),
                                              If(bConsideraMovInCorso, 1, 0), dtrMov!mp_idpick)
        ' No matching location gives a blank proposal.
        If dtt.Rows.Count = 0 Then Return ""
        Return dtt.Rows(0)!eu_ubicaz.ToString
    End Function

    Public Overridable Function SalvaTest() As Boolean
        Try
            For Each dtr As DataRow In dsShared.Tables("TESTPIC").Rows
                ' Only edited header rows are written, and only these six fields. The key includes
                ' tp_rigapick, so each header row is updated by itself.
                If dtr.RowState = DataRowState.Modified Then
                    oApp.EseguiSQL("UPDATE TESTPIC SET tp_flchiusa = @p2, tp_totcoll = @p3, tp_peso = @p4, tp_pesonetto = @p5, tp_aspetto = @p6" &
                                   " WHERE codditt = @p0 AND tp_idpick = @p1 AND tp_rigapick = @p7", strDittaCorrente, dtr!tp_idpick,
                                   dtr!tp_flchiusa, dtr!tp_totcoll, dtr!tp_peso, dtr!tp_pesonetto, dtr!tp_aspetto, dtr!tp_rigapick)
                End If
            Next
            ' Marks the rows as saved so the next SalvaTest does not write them again. After an
            ' exception this line is not reached and the changes stay pending.
            dsShared.Tables("TESTPIC").AcceptChanges()
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Private Shared ReadOnly CampiMov() As String = {"mp_codart", "mp_fase", "mp_commeca", "mp_lotto", "mp_codalflot", "mp_matric", "mp_tctaglia",
        "mp_ump", "mp_unmis", "mp_quant", "mp_quantriscr", "mp_colli", "mp_colliriscr", "mp_ubicaz", "mp_pacco"}

    Public Overridable Function SalvaMov() As Boolean
        Try
            Dim dttPick As DataTable = dsShared.Tables("MOVPIC")
            For Each dtr As DataRow In dttPick.Rows
                ' Modified rows are written with UPDATE and Added rows with INSERT; rows in any
                ' other state are passed over.
                Select Case dtr.RowState
                    Case DataRowState.Modified : SalvaRigaMov(dtr, False)
                    Case DataRowState.Added : SalvaRigaMov(dtr, True)
                End Select
            Next
            ' Reached only when every row was written. If one write fails, all rows keep their
            ' pending state for a retry.
            dttPick.AcceptChanges()
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Writes one MOVPIC row of dsShared into the database, as a new row or over the row of the same key.</summary>
    Protected Sub SalvaRigaMov(ByVal dtr As DataRow, ByVal bNuova As Boolean)
        ' The first four values are the key, @p0 to @p3. The fields follow in CampiMov order.
        Dim valori As New List(Of Object) From {strDittaCorrente, dtr!mp_idpick, dtr!mp_rigapick, dtr!mp_riga}
        For Each strCampo As String In CampiMov
            valori.Add(dtr(strCampo))
        Next
        Dim strPar As New List(Of String)
        For i As Integer = 0 To CampiMov.Length - 1
            ' For i = 0 this gives "@p4" for an insert and "mp_codart = @p4" for an update. The
            ' last field, i = 14, is @p18.
            strPar.Add(If(bNuova, "@p" & (i + 4), CampiMov(i) & " = @p" & (i + 4)))
        Next
        If bNuova Then
            oApp.EseguiSQL("INSERT INTO MOVPIC (codditt, mp_idpick, mp_rigapick, mp_riga, " & String.Join(", ", CampiMov) & ") VALUES (@p0, @p1, @p2, @p3, " &
                           String.Join(", ", strPar) & ")", valori.ToArray)
        Else
            oApp.EseguiSQL("UPDATE MOVPIC SET " & String.Join(", ", strPar) & " WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_rigapick = @p2 AND mp_riga = @p3",
                           valori.ToArray)
        End If
    End Sub
#End Region

    ''' <summary>Reports an unexpected error to the user through RemoteEvent and returns False.</summary>
    Protected Function Errore(ByVal ex As Exception) As Boolean
        ' Only the exception message reaches the user. Callers return the False it gives as their
        ' own result.
        ThrowRemoteEvent(New NTSEventArgs("E", ex.Message))
        Return False
    End Function
End Class
