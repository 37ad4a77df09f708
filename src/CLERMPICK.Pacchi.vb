''' <summary>Packages: the two package views, move, split, delete, describe, print.</summary>
Partial Public Class CLERMPICK

    ''' <summary>
    ''' Rows of package strPacco (package codes are unique per company), with the columns of package grid lNum
    ''' (xx_p1*/xx_p2*), their colour (V complete, G not checked, N partly checked) and the row key mp_idpick,
    ''' mp_rigapick, mp_riga.
    ''' </summary>
    Public Overridable Function CaricaPacco(ByVal lNum As Integer, ByVal strPacco As String, ByRef dttPacco As DataTable) As Boolean
        Try
            Dim p As String = "xx_p" & lNum
            Dim dttMov As DataTable = oApp.ApriQuery("SELECT m.mp_codart AS " & p & "codart, a.ar_descr AS " & p & "descr, m.mp_fase AS " & p & "fase," &
                " m.mp_commeca AS " & p & "commeca, m.mp_codalflot AS " & p & "lotto, m.mp_matric AS " & p & "matric, m.mp_tctaglia AS " & p & "tctaglia," &
                " m.mp_ump AS " & p & "ump, m.mp_quant AS " & p & "quant, m.mp_quantriscr AS " & p & "quantriscr, m.mp_unmis AS " & p & "unmis," &
                " m.mp_colli AS " & p & "colli, m.mp_colliriscr AS " & p & "colliriscr, m.mp_ubicaz AS " & p & "ubicaz," &
                " CASE WHEN m.mp_quant <= m.mp_quantriscr THEN 'V' WHEN m.mp_quantriscr = 0 THEN 'G' ELSE 'N' END AS " & p & "colore," &
                " m.mp_idpick, m.mp_rigapick, m.mp_riga FROM MOVPIC m" &
                " LEFT JOIN ARTICO a ON a.codditt = m.codditt AND a.ar_codart = m.mp_codart" &
                " WHERE m.codditt = @p0 AND m.mp_pacco = @p1 ORDER BY m.mp_rigapick, m.mp_riga", strDittaCorrente, strPacco)
            dttPacco = New DataTable
            CaricaTabella(dttPacco, dttMov)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function Sposta(ByVal lIdPick As Integer, ByVal lRigaPick As Integer, ByVal lRiga As Integer, ByVal strPaccoDest As String) As Boolean
        Try
            oApp.EseguiSQL("UPDATE MOVPIC SET mp_pacco = @p4 WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_rigapick = @p2 AND mp_riga = @p3",
                           strDittaCorrente, lIdPick, lRigaPick, lRiga, strPaccoDest)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' Splits the package row dtr (either grid: only its row key is read): a new row of the same package takes dQta
    ''' to pick and as much of the checked quantity as fits in it; the original keeps the rest and the packs.
    ''' </summary>
    Public Overridable Function SpezzaPacc(ByVal dtr As DataRow, ByVal dQta As Decimal, ByVal nGriglia As Integer) As Boolean
        Try
            Dim valori() As Object = {strDittaCorrente, dtr!mp_idpick, dtr!mp_rigapick, dtr!mp_riga, 0, dQta}
            Dim strChiave As String = " WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_rigapick = @p2 AND mp_riga = @p3"
            valori(4) = oApp.ApriQuery("SELECT MAX(mp_riga) + 1 AS xx_riga FROM MOVPIC WHERE codditt = @p0 AND mp_idpick = @p1", valori).Rows(0)!xx_riga
            oApp.EseguiSQL("INSERT INTO MOVPIC (codditt, mp_idpick, mp_rigapick, mp_riga, " & String.Join(", ", CampiMov) & ")" &
                           " SELECT codditt, mp_idpick, mp_rigapick, @p4, " & String.Join(", ", CampiMov) & " FROM MOVPIC" & strChiave, valori)
            oApp.EseguiSQL("UPDATE MOVPIC SET mp_quant = @p5, mp_quantriscr = MIN(mp_quantriscr, @p5), mp_colli = 0, mp_colliriscr = 0" &
                           " WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_rigapick = @p2 AND mp_riga = @p4", valori)
            oApp.EseguiSQL("UPDATE MOVPIC SET mp_quant = mp_quant - @p5, mp_quantriscr = MAX(mp_quantriscr - @p5, 0)" & strChiave, valori)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    Public Overridable Function EliminaPacco(ByVal strPacco As String) As Boolean
        Try
            oApp.EseguiSQL("DELETE FROM PACPICK WHERE codditt = @p0 AND pp_idpick = @p1 AND pp_codpacco = @p2", strDittaCorrente, lIdPickCorr, strPacco)
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Description (tp_despall) and number (tp_codcvuo) of package strUdC; no row when it does not exist.</summary>
    Public Overridable Sub CaricaDescrNumeroUdC(ByVal strUdC As String, ByRef dtt As DataTable)
        Try
            dtt = oApp.ApriQuery("SELECT pp_despall AS tp_despall, pp_codcvuo AS tp_codcvuo FROM PACPICK WHERE codditt = @p0 AND pp_codpacco = @p1",
                                 strDittaCorrente, strUdC)
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    Public Overridable Sub AggiornaDescrUdC(ByVal strUdC As String, ByVal strDescr As String)
        Try
            oApp.EseguiSQL("UPDATE PACPICK SET pp_despall = @p2 WHERE codditt = @p0 AND pp_codpacco = @p1", strDittaCorrente, strUdC, strDescr)
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    Public Overridable Sub AggiornaNumeroUdC(ByVal strUdC As String, ByVal nNumero As Integer)
        Try
            oApp.EseguiSQL("UPDATE PACPICK SET pp_codcvuo = @p2 WHERE codditt = @p0 AND pp_codpacco = @p1", strDittaCorrente, strUdC, nNumero)
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    ''' <summary>Overpack labels: one TTSTCO row per package to print (the package strPacco, or all of the picking), with its checked total.</summary>
    Public Overridable Function InserisciTTSTCO_Sovraccollo(ByVal lInstId As Integer, ByVal bSoloPacco As Boolean, ByVal strPacco As String) As Boolean
        Try
            Dim dttPac As DataTable = PacchiDaStampare(bSoloPacco, strPacco)
            If dttPac Is Nothing Then Return False
            For i As Integer = 0 To dttPac.Rows.Count - 1
                With dttPac.Rows(i)
                    oApp.EseguiSQL("INSERT INTO TTSTCO (codditt, instid, tt_riga, tt_codart, tt_descr, tt_barcode, tt_pacco, tt_despall, tt_numpacco, tt_quant, tt_conto)" &
                                   " VALUES (@p0, @p1, @p2, '', '', @p3, @p3, @p4, @p5, @p6, @p7)", strDittaCorrente, lInstId, i + 1,
                                   !pp_codpacco, !pp_despall, !pp_codcvuo, !xx_quant, !xx_conto)
                End With
            Next
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>Packing list: one TTMOVPAC row per checked row of the packages to print (the package strPacco, or all of the picking).</summary>
    Public Overridable Function InserisciTTMOVPAC_Packing(ByVal lInstId As Integer, ByVal bSoloPacco As Boolean, ByVal strPacco As String) As Boolean
        Try
            Dim dttPac As DataTable = PacchiDaStampare(bSoloPacco, strPacco)
            If dttPac Is Nothing Then Return False
            Dim nRiga As Integer = 0
            For Each dtrPac As DataRow In dttPac.Rows
                Dim dttMov As DataTable = oApp.ApriQuery("SELECT m.*, a.ar_descr FROM MOVPIC m LEFT JOIN ARTICO a ON a.codditt = m.codditt AND a.ar_codart = m.mp_codart" &
                                                         " WHERE m.codditt = @p0 AND m.mp_pacco = @p1 AND m.mp_quantriscr > 0 ORDER BY m.mp_rigapick, m.mp_riga",
                                                         strDittaCorrente, dtrPac!pp_codpacco)
                For Each dtrMov As DataRow In dttMov.Rows
                    nRiga += 1
                    oApp.EseguiSQL("INSERT INTO TTMOVPAC (codditt, instid, tt_riga, tt_pacco, tt_despall, tt_numpacco, tt_codart, tt_descr, tt_unmis, tt_quant," &
                                   " tt_lotto, tt_matric, tt_tctaglia, tt_conto) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)",
                                   strDittaCorrente, lInstId, nRiga, dtrPac!pp_codpacco, dtrPac!pp_despall, dtrPac!pp_codcvuo, dtrMov!mp_codart, dtrMov!ar_descr,
                                   dtrMov!mp_unmis, dtrMov!mp_quantriscr, dtrMov!mp_codalflot, dtrMov!mp_matric, dtrMov!mp_tctaglia, dtrPac!xx_conto)
                Next
            Next
            Return True
        Catch ex As Exception
            Return Errore(ex)
        End Try
    End Function

    ''' <summary>
    ''' The real packages (positive code) of the current picking to print: strPacco alone with bSoloPacco, else all;
    ''' with their checked total and the picking's customer. Nothing, with the reason told, when there is none.
    ''' </summary>
    Private Function PacchiDaStampare(ByVal bSoloPacco As Boolean, ByVal strPacco As String) As DataTable
        Dim dttPac As DataTable = oApp.ApriQuery("SELECT p.pp_codpacco, p.pp_despall, p.pp_codcvuo," &
            " (SELECT COALESCE(SUM(m.mp_quantriscr), 0) FROM MOVPIC m WHERE m.codditt = p.codditt AND m.mp_pacco = p.pp_codpacco) AS xx_quant," &
            " (SELECT MIN(t.tp_conto) FROM TESTPIC t WHERE t.codditt = p.codditt AND t.tp_idpick = p.pp_idpick) AS xx_conto" &
            " FROM PACPICK p WHERE p.codditt = @p0 AND p.pp_idpick = @p1 AND CAST(p.pp_codpacco AS INTEGER) > 0 AND (@p2 = 0 OR p.pp_codpacco = @p3)" &
            " ORDER BY CAST(p.pp_codpacco AS INTEGER)", strDittaCorrente, lIdPickCorr, If(bSoloPacco, 1, 0), If(strPacco, ""))
        If dttPac.Rows.Count = 0 Then
            ThrowRemoteEvent(New NTSEventArgs("E", "Nessun pacco da stampare"))
            Return Nothing
        End If
        Return dttPac
    End Function
End Class
