''' <summary>Info panel (stock, barcodes), document details (Estremi), article labels and new barcodes.</summary>
Partial Public Class CLERMPICK

#Region "Info"
    ''' <summary>Stock of the row's article (of its size, where it has one) by warehouse.</summary>
    Public Overridable Function TrovaEsistArt(ByVal dtr As DataRow, ByRef dtt As DataTable) As Boolean
        Try
            dtt = oApp.ApriQuery("SELECT eu_magaz AS xx_maga, SUM(eu_quant) AS xx_quant FROM ESISTUBI WHERE codditt = @p0 AND eu_codart = @p1" &
                                 " AND (@p2 = '' OR eu_tctaglia = @p2) GROUP BY eu_magaz ORDER BY eu_magaz",
                                 strDittaCorrente, dtr!mp_codart.ToString, dtr!mp_tctaglia.ToString.Trim)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Stock of the row's article by warehouse and location, for its size, lot and job order where it has them.</summary>
    Public Overridable Function TrovaEsistUbic(ByVal dtr As DataRow, ByRef dtt As DataTable) As Boolean
        Try
            dtt = oApp.ApriQuery("SELECT eu_magaz AS xx_maga, eu_ubicaz AS xx_ubicaz, SUM(eu_quant) AS xx_quant FROM ESISTUBI" &
                                 " WHERE codditt = @p0 AND eu_codart = @p1 AND (@p2 = '' OR eu_tctaglia = @p2)" &
                                 " AND (@p3 = 0 OR eu_lotto = @p3) AND (@p4 = 0 OR eu_commeca = @p4)" &
                                 " GROUP BY eu_magaz, eu_ubicaz ORDER BY eu_magaz, eu_ubicaz",
                                 strDittaCorrente, dtr!mp_codart.ToString, dtr!mp_tctaglia.ToString.Trim,
                                 Val(dtr!mp_lotto.ToString), Val(dtr!mp_commeca.ToString))
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Barcodes of the article, with their size (bc_tagl) for the form's filter.</summary>
    Public Overridable Function TrovaBC(ByVal strCodart As String, ByRef dtt As DataTable) As Boolean
        Try
            dtt = oApp.ApriQuery("SELECT bc_code AS xx_barcode, bc_tagl FROM BARCODE WHERE codditt = @p0 AND bc_codart = @p1 ORDER BY bc_code",
                                 strDittaCorrente, strCodart)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function
#End Region

#Region "Estremi"
    ''' <summary>
    ''' Fills dttEstr (cod, val) with the pick notes of the picking: cod = tp_rigapick, val = the note's document.
    ''' A negative lIdPick is the code of a package, negated: the picking is the one of that package.
    ''' </summary>
    Public Overridable Function ComponiComboEstremi(ByVal lIdPick As Integer, ByRef dttEstr As DataTable) As Boolean
        Try
            If lIdPick < 0 Then
                Dim dttPac As DataTable = oApp.ApriQuery("SELECT pp_idpick FROM PACPICK WHERE codditt = @p0 AND pp_codpacco = @p1",
                                                         strDittaCorrente, CStr(-lIdPick))
                If dttPac.Rows.Count > 0 Then lIdPick = CInt(dttPac.Rows(0)!pp_idpick)
            End If
            For Each dtrNota As DataRow In oApp.ApriQuery("SELECT * FROM TESTPIC WHERE codditt = @p0 AND tp_idpick = @p1 ORDER BY tp_rigapick",
                                                          strDittaCorrente, lIdPick).Rows
                dttEstr.Rows.Add(dtrNota!tp_rigapick.ToString, DescrNota(dtrNota))
            Next
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>The note lRigaPick of the picking: its document and customer in strEstremi, its rows with their colour in dttEstremi.</summary>
    Public Overridable Function Estremi(ByVal lIdPick As Integer, ByVal lRigaPick As Integer, ByRef strEstremi As String, ByRef dttEstremi As DataTable) As Boolean
        Try
            Dim dttNota As DataTable = oApp.ApriQuery("SELECT t.*, a.an_descr1 FROM TESTPIC t LEFT JOIN ANAGRA a ON a.codditt = t.codditt AND a.an_conto = t.tp_conto" &
                                                      " WHERE t.codditt = @p0 AND t.tp_idpick = @p1 AND t.tp_rigapick = @p2", strDittaCorrente, lIdPick, lRigaPick)
            strEstremi = ""
            If dttNota.Rows.Count > 0 Then strEstremi = DescrNota(dttNota.Rows(0)) & " - " & dttNota.Rows(0)!an_descr1.ToString
            'colore come le righe del picking: V completa, G non riscontrata, N riscontrata in parte
            dttEstremi = oApp.ApriQuery("SELECT mp_codart AS xx_codart, mp_fase AS xx_fase, mp_commeca AS xx_commeca, mp_codalflot AS xx_lotto," &
                                        " mp_matric AS xx_matric, mp_tctaglia AS xx_tctaglia, mp_ump AS xx_ump, mp_quant AS xx_qta, mp_quantriscr AS xx_quantriscr," &
                                        " mp_unmis AS xx_unmis, mp_colli AS xx_colli, mp_colliriscr AS xx_colliriscr, mp_ubicaz AS xx_ubic," &
                                        " CASE WHEN mp_quant <= mp_quantriscr THEN 'V' WHEN mp_quantriscr = 0 THEN 'G' ELSE 'N' END AS xx_colore" &
                                        " FROM MOVPIC WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_rigapick = @p2 ORDER BY mp_riga",
                                        strDittaCorrente, lIdPick, lRigaPick)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Private Function DescrNota(ByVal dtrNota As DataRow) As String
        Return "Nota " & dtrNota!tp_mxnumdoc.ToString & If(dtrNota!tp_mxserie.ToString.Trim <> "", "/" & dtrNota!tp_mxserie.ToString.Trim, "") &
               " del " & dtrNota!tp_datdoc.ToString
    End Function
#End Region

#Region "Etichette e barcode"
    ''' <summary>Writes nCopie labels of the row's article (with its barcode for the row's size) into TTSTCO under lInstId.</summary>
    Public Overridable Function InserisciTTSTCO_Articolo(ByVal lInstId As Integer, ByVal nCopie As Integer, ByVal dtr As DataRow) As Boolean
        Try
            Dim dttBc As DataTable = oApp.ApriQuery("SELECT bc_code FROM BARCODE WHERE codditt = @p0 AND bc_codart = @p1 AND bc_tagl = @p2 ORDER BY bc_code",
                                                    strDittaCorrente, dtr!mp_codart.ToString, dtr!mp_tctaglia.ToString)
            Dim strBarcode As String = If(dttBc.Rows.Count > 0, dttBc.Rows(0)!bc_code.ToString, "")
            For i As Integer = 1 To nCopie
                oApp.EseguiSQL("INSERT INTO TTSTCO (codditt, instid, tt_riga, tt_codart, tt_descr, tt_barcode, tt_pacco, tt_unmis)" &
                               " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", strDittaCorrente, lInstId, i, dtr!mp_codart, dtr!xx_descr,
                               strBarcode, dtr!mp_pacco, dtr!mp_unmis)
            Next
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Stores a new barcode of the article, with its unit, phase and size.</summary>
    Public Overridable Function MemorizzaBC(ByVal strBarcode As String, ByVal strCodart As String, ByVal strUnmis As String, ByVal nFase As Integer,
                                           ByVal strTaglia As String) As Boolean
        Try
            oApp.EseguiSQL("INSERT INTO BARCODE (codditt, bc_code, bc_codart, bc_unmis, bc_fase, bc_tagl) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                           strDittaCorrente, strBarcode, strCodart, strUnmis, nFase, strTaglia)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function
#End Region
End Class
