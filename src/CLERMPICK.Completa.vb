''' <summary>Suspend, delete, conclude the picking, and create the document.</summary>
Partial Public Class CLERMPICK

    ''' <summary>Saves the picking; it stays taken by its operator ('P'), so ListaApri lists it again.</summary>
    Public Overridable Function Sospendi() As Boolean
        Return SalvaTest() AndAlso SalvaMov()
    End Function

    ''' <summary>
    ''' Deletes the picking in progress: its packages go, and its pick notes are put back as they were when the picking
    ''' was taken (CreaUdC), free again (ListaNuovo).
    ''' </summary>
    Public Overridable Function Cancella() As Boolean
        Try
            oApp.EseguiSQL("DELETE FROM PACPICK WHERE codditt = @p0 AND pp_idpick = @p1", strDittaCorrente, lIdPickCorr)
            For Each strSQL As String In {"DELETE FROM TESTPIC WHERE codditt = @p0 AND tp_idpick = @p1",
                                          "INSERT INTO TESTPIC SELECT * FROM TESTPICINIZ WHERE codditt = @p0 AND tp_idpick = @p1",
                                          "DELETE FROM TESTPICINIZ WHERE codditt = @p0 AND tp_idpick = @p1",
                                          "DELETE FROM MOVPIC WHERE codditt = @p0 AND mp_idpick = @p1",
                                          "INSERT INTO MOVPIC SELECT * FROM MOVPICINIZ WHERE codditt = @p0 AND mp_idpick = @p1",
                                          "DELETE FROM MOVPICINIZ WHERE codditt = @p0 AND mp_idpick = @p1"}
                oApp.EseguiSQL(strSQL, strDittaCorrente, lIdPickCorr)
            Next
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Rows of the picking (every package) whose checked quantity differs from the quantity to pick.</summary>
    Public Overridable Function TrovaDifferenzeQta(ByRef dttDiff As DataTable) As Boolean
        Try
            dttDiff = New DataTable
            CaricaTabella(dttDiff, oApp.ApriQuery("SELECT m.mp_codart AS xx_dcodart, a.ar_descr AS xx_ddesart, m.mp_fase AS xx_dfase," &
                                                  " m.mp_commeca AS xx_dcommeca, m.mp_codalflot AS xx_dlotto, m.mp_matric AS xx_dmatric," &
                                                  " m.mp_tctaglia AS xx_dtctaglia, m.mp_ump AS xx_dump, m.mp_quant AS xx_dquant, m.mp_quantriscr AS xx_dquantriscr" &
                                                  " FROM MOVPIC m LEFT JOIN ARTICO a ON a.codditt = m.codditt AND a.ar_codart = m.mp_codart" &
                                                  " WHERE m.codditt = @p0 AND m.mp_idpick = @p1 AND m.mp_quantriscr <> m.mp_quant" &
                                                  " ORDER BY m.mp_rigapick, m.mp_riga", strDittaCorrente, lIdPickCorr))
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>True when some pick notes of the picking are not to be updated on completion (tp_flchiusa not 'S').</summary>
    Public Overridable Function NotePrelievoSenzaFlagChiusa() As Boolean
        Try
            Dim dtt As DataTable = oApp.ApriQuery("SELECT COUNT(*) AS xx_num FROM TESTPIC WHERE codditt = @p0 AND tp_idpick = @p1 AND tp_flchiusa <> 'S'",
                                                  strDittaCorrente, lIdPickCorr)
            Return CInt(dtt.Rows(0)!xx_num) > 0
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>bVuoto = no row of the picking sits in its fictitious package (negative cod in dttCmb).</summary>
    Public Overridable Function PaccoFittizioVuoto(ByVal dttCmb As DataTable, ByRef bVuoto As Boolean) As Boolean
        Try
            bVuoto = True
            For Each dtrCmb As DataRow In dttCmb.Rows
                If Val(dtrCmb!cod.ToString) < 0 Then
                    Dim dtt As DataTable = oApp.ApriQuery("SELECT COUNT(*) AS xx_num FROM MOVPIC WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_pacco = @p2",
                                                          strDittaCorrente, lIdPickCorr, dtrCmb!cod.ToString)
                    If CInt(dtt.Rows(0)!xx_num) > 0 Then bVuoto = False
                End If
            Next
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Deletes the real packages of the picking that hold no rows (the fictitious one marks the pack-after mode and stays).</summary>
    Public Overridable Sub EliminaPacchiVuoti()
        Try
            oApp.EseguiSQL("DELETE FROM PACPICK WHERE codditt = @p0 AND pp_idpick = @p1 AND CAST(pp_codpacco AS INTEGER) >= 0" &
                           " AND NOT EXISTS (SELECT 1 FROM MOVPIC m WHERE m.codditt = PACPICK.codditt AND m.mp_idpick = PACPICK.pp_idpick" &
                           " AND m.mp_pacco = PACPICK.pp_codpacco)", strDittaCorrente, lIdPickCorr)
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    ''' <summary>Marks each package of the picking as multi-article (pp_multiprod 'S') or single-article ('N').</summary>
    Public Overridable Sub MonoMultiProdotto()
        Try
            oApp.EseguiSQL("UPDATE PACPICK SET pp_multiprod = CASE WHEN (SELECT COUNT(DISTINCT m.mp_codart) FROM MOVPIC m WHERE m.codditt = PACPICK.codditt" &
                           " AND m.mp_idpick = PACPICK.pp_idpick AND m.mp_pacco = PACPICK.pp_codpacco) > 1 THEN 'S' ELSE 'N' END" &
                           " WHERE codditt = @p0 AND pp_idpick = @p1", strDittaCorrente, lIdPickCorr)
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Completes the picking: with a document type (B delivery note, A invoice, C receipt) it creates the document from the
    ''' checked rows, with the customer's currency and prices-with-VAT flag, takes their quantities out of the stock of their
    ''' locations and returns its year, series and number (number 0: no checked row, no document); the notes flagged
    ''' tp_flchiusa = 'S' take the checked quantities; the picking is closed ('C').
    ''' </summary>
    Public Overridable Function Completa(ByVal strTipoDoc As String, ByRef lAnno As Integer, ByRef strSerie As String, ByRef lNumDoc As Integer) As Boolean
        Try
            'righe del documento: le righe riscontrate del picking; senza righe il documento non si crea
            Dim dttMov As DataTable = oApp.ApriQuery("SELECT m.*, a.ar_descr FROM MOVPIC m LEFT JOIN ARTICO a ON a.codditt = m.codditt AND a.ar_codart = m.mp_codart" &
                                                     " WHERE m.codditt = @p0 AND m.mp_idpick = @p1 AND m.mp_quantriscr > 0 ORDER BY m.mp_rigapick, m.mp_riga",
                                                     strDittaCorrente, lIdPickCorr)
            lNumDoc = 0
            If strTipoDoc.Trim <> "" AndAlso dttMov.Rows.Count > 0 Then
                lAnno = Date.Today.Year
                Select Case strTipoDoc
                    Case "B" : strSerie = strSerieDDT
                    Case "A" : strSerie = strSerieFattura
                    Case Else : strSerie = strSerieCorrispettivo
                End Select
                lNumDoc = CInt(oApp.ApriQuery("SELECT COALESCE(MAX(tm_numdoc), 0) + 1 AS xx_num FROM TESTMAG WHERE codditt = @p0 AND tm_tipork = @p1" &
                                              " AND tm_anno = @p2 AND tm_serie = @p3", strDittaCorrente, strTipoDoc, lAnno, strSerie).Rows(0)!xx_num)
                Dim dttTest As DataTable = oApp.ApriQuery("SELECT tp_conto, tp_coddest, tp_codvett, SUM(tp_totcoll) AS xx_colli, SUM(tp_peso) AS xx_peso," &
                                                          " SUM(tp_pesonetto) AS xx_pesonetto, MAX(tp_aspetto) AS xx_aspetto, MAX(a.an_scorpo) AS xx_scorpo," &
                                                          " MAX(a.an_valuta) AS xx_valuta FROM TESTPIC LEFT JOIN ANAGRA a ON a.codditt = TESTPIC.codditt AND a.an_conto = tp_conto" &
                                                          " WHERE TESTPIC.codditt = @p0 AND tp_idpick = @p1", strDittaCorrente, lIdPickCorr)
                Dim dttPacchi As DataTable = oApp.ApriQuery("SELECT COUNT(*) AS xx_num FROM PACPICK WHERE codditt = @p0 AND pp_idpick = @p1" &
                                                            " AND CAST(pp_codpacco AS INTEGER) >= 0 AND EXISTS (SELECT 1 FROM MOVPIC m WHERE m.codditt = PACPICK.codditt" &
                                                            " AND m.mp_idpick = PACPICK.pp_idpick AND m.mp_pacco = PACPICK.pp_codpacco)", strDittaCorrente, lIdPickCorr)
                With dttTest.Rows(0)
                    Dim dColli As Double = If(bRiportaPesoColliNota, CDbl(!xx_colli), 0)
                    If bUsaNumeroPacchiComeColli Then dColli = CDbl(dttPacchi.Rows(0)!xx_num)
                    oApp.EseguiSQL("INSERT INTO TESTMAG (codditt, tm_tipork, tm_anno, tm_serie, tm_numdoc, tm_datdoc, tm_conto, tm_coddest, tm_codvett, tm_magaz," &
                                   " tm_totcoll, tm_peso, tm_pesonetto, tm_aspetto, tm_idpick, tm_scorpo, tm_valuta) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9," &
                                   " @p10, @p11, @p12, @p13, @p14, @p15, @p16)",
                                   strDittaCorrente, strTipoDoc, lAnno, strSerie, lNumDoc, Date.Today.ToString("yyyy-MM-dd"), !tp_conto, !tp_coddest, !tp_codvett, lMaga,
                                   dColli, If(bRiportaPesoColliNota, CDbl(!xx_peso), 0), If(bRiportaPesoColliNota, CDbl(!xx_pesonetto), 0),
                                   If(bRiportaPesoColliNota, !xx_aspetto.ToString, ""), lIdPickCorr, !xx_scorpo, !xx_valuta)
                End With
                oApp.EseguiSQL("INSERT INTO KEYMAG (codditt, km_tipork, km_anno, km_serie, km_numdoc, km_magaz) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                               strDittaCorrente, strTipoDoc, lAnno, strSerie, lNumDoc, lMaga)
                For i As Integer = 0 To dttMov.Rows.Count - 1
                    With dttMov.Rows(i)
                        oApp.EseguiSQL("INSERT INTO MOVMAG (codditt, mm_tipork, mm_anno, mm_serie, mm_numdoc, mm_riga, mm_codart, mm_descr, mm_unmis, mm_quant, mm_fase," &
                                       " mm_commeca, mm_lotto, mm_matric, mm_tctaglia, mm_ubicaz, mm_magaz, mm_stasino) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8," &
                                       " @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, 'S')", strDittaCorrente, strTipoDoc, lAnno, strSerie, lNumDoc, i + 1,
                                       !mp_codart, !ar_descr, !mp_unmis, !mp_quantriscr, !mp_fase, !mp_commeca, !mp_lotto, !mp_matric, !mp_tctaglia, !mp_ubicaz, lMaga)
                        'la riga toglie la sua quantita' dalla giacenza dell'ubicazione; dove non ce n'e' la giacenza va sotto zero
                        Dim valori() As Object = {strDittaCorrente, !mp_codart, lMaga, !mp_ubicaz, !mp_lotto, !mp_commeca, !mp_tctaglia, !mp_quantriscr}
                        If oApp.EseguiSQL("UPDATE ESISTUBI SET eu_quant = eu_quant - @p7 WHERE codditt = @p0 AND eu_codart = @p1 AND eu_magaz = @p2" &
                                          " AND eu_ubicaz = @p3 AND eu_lotto = @p4 AND eu_commeca = @p5 AND eu_tctaglia = @p6", valori) = 0 Then
                            oApp.EseguiSQL("INSERT INTO ESISTUBI (codditt, eu_codart, eu_magaz, eu_ubicaz, eu_lotto, eu_commeca, eu_tctaglia, eu_quant)" &
                                           " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, -@p7)", valori)
                        End If
                    End With
                Next
            End If
            'le note da aggiornare al completamento prendono le quantita' riscontrate
            oApp.EseguiSQL("UPDATE MOVPIC SET mp_quant = mp_quantriscr WHERE codditt = @p0 AND mp_idpick = @p1" &
                           " AND mp_rigapick IN (SELECT tp_rigapick FROM TESTPIC WHERE codditt = @p0 AND tp_idpick = @p1 AND tp_flchiusa = 'S')",
                           strDittaCorrente, lIdPickCorr)
            oApp.EseguiSQL("UPDATE TESTPIC SET tp_stato = 'C' WHERE codditt = @p0 AND tp_idpick = @p1", strDittaCorrente, lIdPickCorr)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Currency (tm_valuta, 0 = the company's) and prices-with-VAT flag (tm_scorpo, S/N) of a document; False when it does not exist.</summary>
    Public Overridable Function GetScorpoValuta(ByVal strTipoDoc As String, ByVal lAnno As Integer, ByVal strSerie As String, ByVal lNum As Integer,
                                                ByRef nValuta As Integer, ByRef strScorpo As String) As Boolean
        Try
            Dim dtt As DataTable = oApp.ApriQuery("SELECT tm_scorpo, tm_valuta FROM TESTMAG WHERE codditt = @p0 AND tm_tipork = @p1 AND tm_anno = @p2" &
                                                  " AND tm_serie = @p3 AND tm_numdoc = @p4", strDittaCorrente, strTipoDoc, lAnno, strSerie, lNum)
            If dtt.Rows.Count = 0 Then
                ThrowRemoteEvent(New NTSEventArgs("E", "Documento " & strTipoDoc & " " & lAnno & "/" & strSerie & "/" & lNum & " inesistente"))
                Return False
            End If
            nValuta = CInt(dtt.Rows(0)!tm_valuta)
            strScorpo = dtt.Rows(0)!tm_scorpo.ToString
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Hook run before a document is printed: this installation has no query to run.</summary>
    Public Overridable Sub RunQueryBeforePrint(ByVal strReport As String)
    End Sub
End Class
