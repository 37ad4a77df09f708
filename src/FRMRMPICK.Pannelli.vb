' Switches the picking form between its panels and fills the grids and rows those panels show.
' PannelloVisibile hides and disables every panel, then activates the one chosen by a short text
' key. For "pick" it also restores the tool sub-panel recorded in strStrumentoAttivo, which
' StrumentoAttivo sets. CaricaPacco loads package rows through oClePick and binds them to one of
' two grids, and CambiaColore sets the status letters and row colours for a picking row.
' SettaLottoQta prepares the quantity or lot editor for the current grid row. Errors go to
' GestError instead of being raised.
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLS__LOG
Imports SytaVan.CLN_STAMPA
Imports SytaVan.CLE__APP
Imports System.Drawing.Color
Imports DevExpress.XtraGrid.Columns

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

    ' *********************************************************
    ' Abilita Pannello
    ' *********************************************************
    Overridable Sub PannelloVisibile(ByVal strNome As String)
        ' Every panel is first hidden and disabled, so only the panel chosen below ends up active.
        ' A key that matches no Case, or an exception thrown later in the Select, leaves all
        ' panels hidden.
        Try
            pnInizio.Enabled = False
            pnInizio.Visible = False
            pnNuovo.Enabled = False
            pnNuovo.Visible = False
            pnApri.Enabled = False
            pnApri.Visible = False
            pnPick.Enabled = False
            pnPick.Visible = False
            pnOpz.Enabled = False
            pnOpz.Visible = False

            pnPacco.Enabled = False
            pnPacco.Visible = False

            pnEstremi.Enabled = False
            pnEstremi.Visible = False

            pnInformazioni.Visible = False
            pnInformazioni.Enabled = False

            pnDiff.Visible = False
            pnDiff.Enabled = False

            pnCreaDoc.Visible = False
            pnCreaDoc.Enabled = False

            pnFineRiscontro.Visible = False
            pnFineRiscontro.Enabled = False

            pnPreFineRiscontro.Visible = False
            pnPreFineRiscontro.Enabled = False

            pnUbicaz.Visible = False
            pnUbicaz.Enabled = False

            pnFase.Visible = False
            pnFase.Enabled = False
            pnComm.Visible = False
            pnComm.Enabled = False
            pnTagl.Visible = False
            pnTagl.Enabled = False
            pnLotto.Visible = False
            pnLotto.Enabled = False
            pnMatr.Visible = False
            pnMatr.Enabled = False
            pnMenu.Visible = False
            pnMenu.Enabled = False
            pnInfo.Visible = False
            pnInfo.Enabled = False
            pnMov.Visible = False
            pnMov.Enabled = False
            pnStrum.Visible = False
            pnStrum.Enabled = False
            pnQta.Visible = False
            pnQta.Enabled = False

            ' The keys "iniz", "nuov" and "apri" also set dsPick to Nothing. Any picking data set
            ' loaded earlier is dropped when the form returns to the start, new or open screen.
            Select Case strNome
                Case "iniz"
                    pnInizio.Enabled = True
                    pnInizio.Visible = True
                    dsPick = Nothing
                Case "nuov"
                    pnNuovo.Enabled = True
                    pnNuovo.Visible = True
                    dsPick = Nothing
                Case "apri"
                    pnApri.Enabled = True
                    pnApri.Visible = True
                    dsPick = Nothing
                Case "pick"
                    ' The tool sub-panel follows the key last stored by StrumentoAttivo. An empty
                    ' or unrecognised value falls back to the menu panel, the same default that
                    ' StrumentoAttivo uses.
                    Select Case strStrumentoAttivo
                        Case "menu"
                            pnMenu.Visible = True
                            pnMenu.Enabled = True
                        Case "info"
                            pnInfo.Visible = True
                            pnInfo.Enabled = True
                        Case "mov"
                            pnMov.Visible = True
                            pnMov.Enabled = True
                        Case "strum"
                            pnStrum.Visible = True
                            pnStrum.Enabled = True
                        Case "qta"
                            pnQta.Visible = True
                            pnQta.Enabled = True
                        Case Else
                            'default
                            pnMenu.Visible = True
                            pnMenu.Enabled = True
                    End Select
                    Call ProssimaRichiesta("art")
                    pnPick.Enabled = True
                    pnPick.Visible = True
                    ' A zero lMaxHeightGrv means the grid heights have not been recorded yet. On
                    ' the first entry into picking the code stores the current grid height as the
                    ' minimum and that height plus 15 as the maximum, then runs the filter handler
                    ' once. For example, a 200-pixel grid gives min 200 and max 215. Later entries
                    ' skip this block because the maximum is no longer zero.
                    If lMaxHeightGrv = 0 Then
                        lMaxHeightGrv = grPick.Height + 15
                        lMinHeightGrv = grPick.Height
                        Call cbFiltro_SelectedValueChanged(Me, Nothing)
                    End If
                    edArtico.Focus()

                Case "pacc"
                    '' TROVATO PACCO
                    pnPacco.Enabled = True
                    pnPacco.Visible = True
                    ' Stretches the first package grid down to 2 pixels above the second grid's
                    ' label. For example, with grPacco1.Top at 40 and lbPacco2.Top at 300, the
                    ' height becomes 258.
                    grPacco1.Height = lbPacco2.Top - grPacco1.Top - 2
                    ' When strVersoSchermo is "O", the second grid extends to the bottom of the
                    ' form. Otherwise it stops 2 pixels above pnMenuPacco, which keeps that panel
                    ' visible.
                    If strVersoSchermo = "O" Then
                        grPacco2.Height = Me.Height - grPacco2.Top - 2
                    Else
                        grPacco2.Height = pnMenuPacco.Top - grPacco2.Top - 2
                    End If

                Case "opzi"
                    pnOpz.Enabled = True
                    pnOpz.Visible = True
                Case "info"
                    pnInformazioni.Enabled = True
                    pnInformazioni.Visible = True
                Case "estr"
                    pnEstremi.Enabled = True
                    pnEstremi.Visible = True
                Case "diff"
                    pnDiff.Enabled = True
                    pnDiff.Visible = True
                Case "crea"
                    pnCreaDoc.Enabled = True
                    pnCreaDoc.Visible = True
                Case "resoc"
                    ' Fills the end-of-check panel from dtrSelected, which must already point to a
                    ' row. The checked quantity is shown but cannot be edited here, and
                    ' cmdModifica is made visible.
                    cmdModifica.Visible = True
                    ' pagina riscontro ok mancante di quantità alfanumerica
                    edRiscontrata.Enabled = False
                    lbPrelArticolo.Text = NTSCStr(dtrSelected!mp_codart)
                    lbPrelArtDescr.Text = NTSCStr(dtrSelected!xx_descr)
                    edDaPrelevare.Text = NTSCStr(dtrSelected!mp_quant)
                    edRiscontrata.Text = NTSCStr(dtrSelected!mp_quantriscr)
                    pnFineRiscontro.Enabled = True
                    pnFineRiscontro.Visible = True
                    cmdConferma.Focus()
                Case "prefine" ' pagina pre riscontro 
                    lbPreFineArt.Text = NTSCStr(dtrSelected!mp_codart)
                    lbPreFineDesArt.Text = NTSCStr(dtrSelected!xx_descr)
                    ' The lot labels appear only when the row has a nonzero mp_lotto. In that case
                    ' the label shows the row's mp_codalflot value.
                    If NTSCInt(dtrSelected!mp_lotto) = 0 Then
                        lbPreFineLottoAlf.Visible = False
                        lbPreFineLotto.Visible = False
                    Else
                        lbPreFineLottoAlf.Visible = True
                        lbPreFineLotto.Visible = True
                        lbPreFineLottoAlf.Text = NTSCStr(dtrSelected!mp_codalflot)
                    End If


                    edPreFineDaPrel.Text = NTSCStr(dtrSelected!mp_quant)
                    ' The proposed checked quantity is the current mp_quantriscr plus one. For
                    ' example, a row already checked for 3 proposes 4, and a row at 0 proposes 1.
                    edPreFineRisc.Text = NTSCStr(NTSCDec(dtrSelected!mp_quantriscr) + 1)
                    pnPreFineRiscontro.Enabled = True
                    pnPreFineRiscontro.Visible = True
                    edPreFineRisc.Focus()

            End Select

        Catch ex As Exception
            ' The message returned by GestError is not used further. Because the panels were
            ' hidden at the start, an error here can leave the form with no active panel.
            Dim strError As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ' *********************************************************
    '   Setta le quantità da prelevare in base al lotto alfanu.
    ' *********************************************************
    Overridable Function SettaLottoQta() As Boolean
        ' *********************************************************
        ' Ritorna Vero se richiesto il ritorno altrimenti falso
        ' *********************************************************
        Dim dttArtico As New DataTable

        ' Returns True for an empty grid and after normal completion. If an exception reaches the
        ' Catch, control leaves the Try without a Return, so the function gives the Boolean
        ' default False.
        Try
            If grvPick.RowCount = 0 Then
                Return True
            End If

            ' The caption of cmdLottoQta selects the mode. When it equals strLottoMess, the
            ' quantity editor is prepared and the label shows the checked quantity against
            ' mp_quant as the maximum. Any other caption prepares the lot editor instead.
            If cmdLottoQta.Text = strLottoMess Then
                edQta.Enabled = True
                edQta.Text = NTSCStr(grvPick.NTSGetCurrentDataRow.Item("mp_quantriscr"))
                lbLottoQta.Text = oApp.Tr(Me, 129869040800318278, "Qta: |" & NTSCStr(grvPick.NTSGetCurrentDataRow.Item("mp_quantriscr")) & "| - Max: |" & NTSCStr(grvPick.NTSGetCurrentDataRow.Item("mp_quant")) & "|")
                edQta.Focus()
                edQta.SelectAll()

                ' This restriction applies only when the checked quantity is zero and oClePick
                ' does not allow editing quantities of articles with locations. In that case both
                ' the article and the warehouse are looked up. If both carry "S" in their location
                ' flags, the quantity editor is disabled and the label is replaced with a message.
                If NTSCDec(edQta.Text) = 0 Then
                    If Not (oClePick.bConsentiModificaQtaArtUbic) Then
                        oMenu.ValCodiceDb(NTSCStr(grvPick.NTSGetCurrentDataRow.Item("mp_codart")), DittaCorrente, "ARTICO", "S", "", dttArtico, "", "", "")

                        ' The warehouse table is loaded for lMaga only while oClePick.dttMaga is
                        ' Nothing. Later calls reuse the cached table on oClePick.
                        If oClePick.dttMaga Is Nothing Then
                            oClePick.dttMaga = New DataTable
                            oMenu.ValCodiceDb(NTSCStr(lMaga), DittaCorrente, "TABMAGA", "N", "", oClePick.dttMaga, "", "", "")
                        End If

                        ' Reads the first row of each lookup result. An empty result raises an
                        ' exception, which the Catch handles, so the function returns False.
                        If NTSCStr(dttArtico.Rows(0).Item("ar_gesubic")) = "S" AndAlso NTSCStr(oClePick.dttMaga.Rows(0).Item("tb_gestubi")) = "S" Then
                            lbLottoQta.Text = oApp.Tr(Me, 129869040800318277, "Art. con ubicaz.: modifica dopo riscontro.")
                            edQta.Enabled = False
                        End If
                    End If
                End If
            Else
                'modifico lotto
                edMLotto.Text = NTSCStr(grvPick.NTSGetCurrentDataRow.Item("mp_codalflot"))
                lbLottoQta.Text = oApp.Tr(Me, 129869041236093950, "Lotto: |" & NTSCStr(grvPick.NTSGetCurrentDataRow.Item("mp_lotto")) & "|")
                edMLotto.Focus()
                edMLotto.SelectAll()
            End If
            Return True
        Catch ex As Exception
            Dim strError As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' lNum selects the target: 1 binds the first package grid and its xx_p1 columns, and any other
    ''' value binds the second grid and its xx_p2 columns. dttPacco is passed ByRef to
    ''' oClePick.CaricaPacco, which fills it. When that call returns False, nothing is bound and
    ''' this function returns False.
    ''' </summary>
    Overridable Function CaricaPacco(ByVal lNum As Integer, ByVal strPacco As String, ByRef dttPacco As DataTable) As Boolean
        '***************************************************************
        ' lNum = numero pacco        
        '***************************************************************
        Dim bsPacco1 As New BindingSource
        Dim bsPacco2 As New BindingSource
        Dim dr() As DataRow
        Dim newStyleFormatCondition As DevExpress.XtraGrid.StyleFormatCondition
        Try

            If oClePick.CaricaPacco(lNum, strPacco, dttPacco) = False Then
                Return False
            End If

            If lNum = 1 Then
                bsPacco1.DataSource = dttPacco

                grPacco1.DataSource = bsPacco1
                ' The optional columns are hidden first. Each one is then shown only if Select
                ' finds at least one row with a meaningful value: nonzero for the numeric columns,
                ' and neither empty nor a single space for the text columns. The location column
                ' also ignores the dashed placeholder value.
                xx_p1commeca.Visible = False
                xx_p1lotto.Visible = False
                xx_p1matric.Visible = False
                xx_p1fase.Visible = False
                xx_p1ubicaz.Visible = False
                xx_p1tctaglia.Visible = False

                dr = dttPacco.Select("xx_p1commeca <> 0")
                If dr.Length <> 0 Then
                    xx_p1commeca.Visible = True
                End If

                dr = dttPacco.Select("xx_p1lotto <> ''")
                If dr.Length <> 0 Then
                    xx_p1lotto.Visible = True
                End If

                dr = dttPacco.Select("xx_p1ubicaz <> '' AND xx_p1ubicaz <> ' ' AND xx_p1ubicaz <> '------------'")
                If dr.Length <> 0 Then
                    xx_p1ubicaz.Visible = True
                End If

                dr = dttPacco.Select("xx_p1tctaglia <> '' AND xx_p1tctaglia <> ' '")
                If dr.Length <> 0 Then
                    xx_p1tctaglia.Visible = True
                End If

                dr = dttPacco.Select("xx_p1matric <> '' AND xx_p1matric <> ' '")
                If dr.Length <> 0 Then
                    xx_p1matric.Visible = True
                End If

                dr = dttPacco.Select("xx_p1fase <> 0")
                If dr.Length <> 0 Then
                    xx_p1fase.Visible = True
                End If

                ' condizioni visualizzazion diverse
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p1colore, Nothing, "N")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.White
                grvPacco1.FormatConditions.Add(newStyleFormatCondition)
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p1colore, Nothing, "V")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.FromArgb(136, 255, 136)
                grvPacco1.FormatConditions.Add(newStyleFormatCondition)
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p1colore, Nothing, "C")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.Cyan
                grvPacco1.FormatConditions.Add(newStyleFormatCondition)
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p1colore, Nothing, "G")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.Linen
                grvPacco1.FormatConditions.Add(newStyleFormatCondition)

                ' Column widths are fitted to their content only when ckBestFit is checked.
                If ckBestFit.Checked = True Then
                    grvPacco1.BestFitColumns()
                End If
            Else
                ' This branch mirrors the first-package branch for the second grid, using the
                ' xx_p2 columns, the same visibility tests and the same four colour rules.
                bsPacco2.DataSource = dttPacco

                grPacco2.DataSource = bsPacco2
                xx_p2commeca.Visible = False
                xx_p2lotto.Visible = False
                xx_p2matric.Visible = False
                xx_p2fase.Visible = False
                xx_p2ubicaz.Visible = False
                xx_p2tctaglia.Visible = False

                dr = dttPacco.Select("xx_p2commeca <> 0")
                If dr.Length <> 0 Then
                    xx_p2commeca.Visible = True
                End If

                dr = dttPacco.Select("xx_p2lotto <> ''")
                If dr.Length <> 0 Then
                    xx_p2lotto.Visible = True
                End If

                dr = dttPacco.Select("xx_p2ubicaz <> '' AND xx_p2ubicaz <> ' ' AND xx_p2ubicaz <> '------------'")
                If dr.Length <> 0 Then
                    xx_p2ubicaz.Visible = True
                End If

                dr = dttPacco.Select("xx_p2tctaglia <> '' AND xx_p2tctaglia <> ' '")
                If dr.Length <> 0 Then
                    xx_p2tctaglia.Visible = True
                End If

                dr = dttPacco.Select("xx_p2matric <> '' AND xx_p2matric <> ' '")
                If dr.Length <> 0 Then
                    xx_p2matric.Visible = True
                End If

                dr = dttPacco.Select("xx_p2fase <> 0")
                If dr.Length <> 0 Then
                    xx_p2fase.Visible = True
                End If

                ' condizioni visualizzazion diverse
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p2colore, Nothing, "N")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.White
                grvPacco2.FormatConditions.Add(newStyleFormatCondition)
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p2colore, Nothing, "V")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.FromArgb(136, 255, 136)
                grvPacco2.FormatConditions.Add(newStyleFormatCondition)
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p2colore, Nothing, "C")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.Cyan
                grvPacco2.FormatConditions.Add(newStyleFormatCondition)
                newStyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, xx_p2colore, Nothing, "G")
                newStyleFormatCondition.ApplyToRow = True
                newStyleFormatCondition.Appearance.BackColor = Color.Linen
                grvPacco2.FormatConditions.Add(newStyleFormatCondition)

                If ckBestFit.Checked = True Then
                    grvPacco2.BestFitColumns()
                End If
            End If

            Return True
        Catch ex As Exception
            Dim strError As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Function


    ''' <summary>
    ''' Returns False for a Nothing row, True after updating the row, and False if an exception is
    ''' caught. The status letter is written to xx_status and the ARGB integer of the row colour to
    ''' backcolor_row.
    ''' </summary>
    Overridable Function CambiaColore(ByVal dtrRow As DataRow) As Boolean
        '***************************************************************
        ' Cambia il colore della riga in base alle quantità ed allo stato
        '***************************************************************
        Try
            If dtrRow Is Nothing Then
                Return False
            End If
            With dtrRow
                ' The checks run in order. A checked quantity at or above the required one gives
                ' V, light green. A checked quantity of zero gives G, linen. Anything between
                ' gives N, white. For example, with mp_quant 10: checked 10 or 12 gives V, 0 gives
                ' G, and 4 gives N. A row with 0 required and 0 checked also gives V, because the
                ' first test already passes.
                If NTSCDec(!mp_quant) <= NTSCDec(!mp_quantriscr) Then
                    !xx_status = "V"
                    dtrRow!backcolor_row = Color.FromArgb(255, 136, 255, 136).ToArgb
                Else
                    If NTSCDec(!mp_quantriscr) = 0 Then
                        !xx_status = "G"
                        dtrRow!backcolor_row = Color.Linen.ToArgb
                    Else
                        !xx_status = "N"
                        dtrRow!backcolor_row = Color.White.ToArgb
                    End If
                End If
            End With
            Return True
        Catch ex As Exception
            Dim strError As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' Plays the wav file from the application's image folder. Any failure, such as a missing file,
    ''' is swallowed so that a sound problem never interrupts picking.
    ''' </summary>
    Overridable Sub SuonoErrore()
        Try
            My.Computer.Audio.Play(oApp.ChildImageDir & "\errore.wav")
        Catch ex As Exception ' non fa niente
        End Try
    End Sub
    ''' <summary>
    ''' Plays the confirmation sound from the same folder as SuonoErrore, and ignores failures in
    ''' the same way.
    ''' </summary>
    Overridable Sub SuonoOk()
        Try
            My.Computer.Audio.Play(oApp.ChildImageDir & "\ok.wav")
        Catch ex As Exception ' non fa niente
        End Try
    End Sub

    ''' <summary>
    ''' Shows one tool sub-panel and stores its key in strStrumentoAttivo, so that
    ''' PannelloVisibile("pick") restores the same tool later. Keys other than "info", "mov",
    ''' "strum" and "qta" (including "menu") select the menu panel, but the key is still stored
    ''' exactly as passed.
    ''' </summary>
    Overridable Sub StrumentoAttivo(ByVal strStrumento As String)
        Try
            pnMenu.Visible = False
            pnMenu.Enabled = False
            pnInfo.Visible = False
            pnInfo.Enabled = False
            pnMov.Visible = False
            pnMov.Enabled = False
            pnStrum.Visible = False
            pnStrum.Enabled = False
            pnQta.Visible = False
            pnQta.Enabled = False

            strStrumentoAttivo = strStrumento
            Select Case strStrumentoAttivo
                Case "info"
                    pnInfo.Visible = True
                    pnInfo.Enabled = True
                Case "mov"
                    pnMov.Visible = True
                    pnMov.Enabled = True
                Case "strum"
                    pnStrum.Visible = True
                    pnStrum.Enabled = True
                Case "qta"
                    pnQta.Visible = True
                    pnQta.Enabled = True
                Case Else
                    'default
                    pnMenu.Visible = True
                    pnMenu.Enabled = True
            End Select
        Catch ex As Exception
            Dim strError As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
