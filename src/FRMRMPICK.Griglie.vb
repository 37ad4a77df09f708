Imports SytaVan.CLN__STD
Imports System.Data.SqlClient
Imports SytaVan.CLE__APP
Imports SytaVan.CLDB__DBLDR

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL


    ' -
    ' -
    ' -

    Public Overridable Sub cmdGiuDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGiuDiff.Click
        ' The up button (cmdSuDiff_Click) and this down button move the focused row of the
        ' differences grid by one row. Errors go to GestError, and the panel stays as it is.
        Try
            grvDiff.MoveNext()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub cmdSxDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSxDiff.Click
        Try
            ' The left and right buttons move the focus one column at a time, so the differences
            ' grid can be browsed without touching it.
            grvDiff.NTSMovePreviousColunn()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub cmdDxDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDxDiff.Click
        Try
            grvDiff.NTSMoveNextColunn()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever the focus moves in the pick grid. The RowCount test also covers the case where
    ''' the grid has been emptied, which leaves no row for SettaLottoQta to work on.
    ''' </summary>
    Public Overridable Sub grvPick_NTSFocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvPick.NTSFocusedRowChanged
        Try
            ' With no rows, the quantity shows 0 and the label says no row is selected.
            If grvPick.RowCount <> 0 Then
                ' -
                SettaLottoQta()
                ' -
            Else
                edQta.Text = "0"
                lbLottoQta.Text = oApp.Tr(Me, 129869040493759317, "Nessuna Riga Selezionata")
                ' -
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the four package combos to dttCmb. cbPacco1 and cbPacco2 show the full text, while
    ''' cbPaccoInUso and cbSoloPacco show a shortened copy. It can also build the status filter and
    ''' open package creation on its own. It returns True when it succeeds and the default False
    ''' after an exception.
    ''' </summary>
    Public Overridable Function CaricaCombo(ByVal bCaricaFiltro As Boolean) As Boolean
        Try
            Dim dttFiltro As New DataTable
            ' -
            cbPaccoInUso.DataSource = Nothing
            cbPacco1.DataSource = Nothing
            cbPacco2.DataSource = Nothing
            cbSoloPacco.DataSource = Nothing
            ' -
            cbPacco1.DataSource = dttCmb
            cbPacco1.ValueMember = "cod"
            cbPacco1.DisplayMember = "val"
            ' -
            cbPacco2.DataSource = dttCmb
            cbPacco2.ValueMember = "cod"
            cbPacco2.DisplayMember = "val"
            ' -
            dttCmbNoDescr = dttCmb.Copy()
            If Not IsPalmare Then
                ' ---
                For i As Integer = 0 To dttCmbNoDescr.Rows.Count - 1
                    ' Keeps only the text before the first space. For example, "12 Pallet A"
                    ' becomes "12", and a value with no space stays as it is. A value that starts
                    ' with a space becomes empty, because the first item of the split is the empty
                    ' string before it.
                    dttCmbNoDescr.Rows(i)("val") = NTSCStr(dttCmbNoDescr.Rows(i)("val")).Split(" "c)(0).Trim
                Next
            End If
            ' -
            cbPaccoInUso.DataSource = dttCmbNoDescr
            cbPaccoInUso.ValueMember = "cod"
            cbPaccoInUso.DisplayMember = "val"
            ' -
            cbSoloPacco.DataSource = dttCmbNoDescr
            cbSoloPacco.ValueMember = "cod"
            cbSoloPacco.DisplayMember = "val"
            ' -
            If bCaricaFiltro Then
                ' -
                dttFiltro.Columns.Add("cod")
                dttFiltro.Columns.Add("val")
                ' -
                dttFiltro.Rows.Add()
                dttFiltro.Rows.Add()
                dttFiltro.Rows.Add()
                dttFiltro.Rows.Add()
                dttFiltro.Rows.Add()
                ' -
                dttFiltro.Rows(0)("val") = oApp.Tr(Me, 128880534320532669, "Tutto")
                dttFiltro.Rows(0)("cod") = "T"
                dttFiltro.Rows(1)("val") = oApp.Tr(Me, 128880534393032205, "Non completato")
                dttFiltro.Rows(1)("cod") = "N"
                dttFiltro.Rows(2)("val") = oApp.Tr(Me, 128880534509125212, "Solo completato")
                dttFiltro.Rows(2)("cod") = "S"
                dttFiltro.Rows(3)("val") = oApp.Tr(Me, 128880534574593543, "Riscontrato = 0")
                dttFiltro.Rows(3)("cod") = "R"
                dttFiltro.Rows(4)("val") = oApp.Tr(Me, 128880534645999336, "Riscontrato > 0")
                dttFiltro.Rows(4)("cod") = "M"
                ' -
                cbFiltro.DataSource = dttFiltro
                cbFiltro.ValueMember = "cod"
                cbFiltro.DisplayMember = "val"
                cbFiltro.SelectedValue = "T"
            End If
            ' -
            If (dttCmb.Rows.Count = 1 AndAlso _
                NTSCInt(dttCmb.Rows(0)("val")) < 0) Then
                ' ---
                cmdCreaPacco_Click(cmdCreaPacco, Nothing)
                ' -
            End If
            ' -
            Return True
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    Public Overridable Function CaratteriGrandi() As Boolean
        Try
            ' A size of 0, the default, keeps the fonts set in the designer. Any other value sets
            ' rows and headers of all seven grids to bold Tahoma of that many points. A
            ' non-positive size makes the Font constructor throw, and the error is reported.
            Dim nSize As Integer = NTSCInt(oMenu.GetSettingBus("BSRMMENU", "OPZIONI", ".", "DimensioneFontGriglia", "0", ".", "0"))
            ' -
            If nSize = 0 Then
                Return True
            End If
            ' -
            grvApri.Appearance.Row.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvNuovo.Appearance.Row.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvPick.Appearance.Row.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvDiff.Appearance.Row.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvInfo.Appearance.Row.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvPacco1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvPacco2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            ' -
            grvApri.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvNuovo.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvPick.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvDiff.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvInfo.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvPacco1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            grvPacco2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", nSize, System.Drawing.FontStyle.Bold)
            ' -
            Return True
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    ''' <summary>
    ''' Hides the optional MOVPIC columns and then shows back only those that hold data. It then
    ''' recolors the rows through ColoreRighe and best-fits the columns if that option is checked.
    ''' ColoreRighe ends with AcceptChanges on MOVPIC, so each call marks MOVPIC's pending edits as
    ''' accepted.
    ''' </summary>
    Public Overridable Sub MostraColonneEssenziali()
        Try
            ' Optional columns start hidden and are shown only when at least one row has a value.
            ' Blank text counts as both '' and ' '.
            mp_commeca.Visible = False
            mp_codalflot.Visible = False
            mp_matric.Visible = False
            mp_fase.Visible = False
            mp_ubicaz.Visible = False
            mp_tctaglia.Visible = False
            ' - 
            Dim dttMov As DataTable = dsPick.Tables("MOVPIC")
            ' -
            Dim rowsCommeca() As DataRow = dttMov.Select("mp_commeca <> 0")
            If rowsCommeca.Length <> 0 Then mp_commeca.Visible = True
            ' -
            Dim rowsLotto() As DataRow = dttMov.Select("mp_lotto <> 0")
            ' The lot column is shown from the numeric mp_lotto, not from mp_codalflot.
            If rowsLotto.Length <> 0 Then mp_codalflot.Visible = True
            ' -
            Dim rowsUbicaz() As DataRow = dttMov.Select("mp_ubicaz <> '' AND mp_ubicaz <> ' '")
            If rowsUbicaz.Length <> 0 Then mp_ubicaz.Visible = True
            ' -
            Dim rowsTcTagl() As DataRow = dttMov.Select("mp_tctaglia <> '' AND mp_tctaglia <> ' '")
            If rowsTcTagl.Length <> 0 Then mp_tctaglia.Visible = True
            ' -
            Dim rowsMatric() As DataRow = dttMov.Select("mp_matric <> '' AND mp_matric <> ' '")
            If rowsMatric.Length <> 0 Then mp_matric.Visible = True
            ' -
            Dim rowsFase() As DataRow = dttMov.Select("mp_fase <> 0")
            If rowsFase.Length <> 0 Then mp_fase.Visible = True
            ' -
            dttMov = Nothing
            ' -
            ColoreRighe()
            ' -
            If ckBestFit.Checked Then
                grvPick.BestFitColumns()
            End If
            ' -
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Gives each MOVPIC row a status code and a matching ARGB back color, based on the picked
    ''' quantity against the checked quantity. For example, with mp_quant 10: checked 10 or 12 gives
    ''' V (green), checked 0 gives G (linen), and checked 4 gives N (white).
    ''' </summary>
    Public Overridable Sub ColoreRighe()
        Try
            ' se l'Udc è VERDE
            Dim rowsVerdi() As DataRow = dsPick.Tables("MOVPIC").Select("mp_quant <= mp_quantriscr")
            For Each rowVerde As DataRow In rowsVerdi
                rowVerde("xx_status") = "V"
                rowVerde("backcolor_row") = Color.FromArgb(136, 255, 136).ToArgb
            Next
            ' se l'Udc è NORMALE (NON riscontrata)
            Dim rowsGialli() As DataRow = dsPick.Tables("MOVPIC").Select("mp_quantriscr = 0")
            For Each rowGiallo As DataRow In rowsGialli
                rowGiallo("xx_status") = "G"
                rowGiallo("backcolor_row") = Color.Linen.ToArgb
            Next
            ' se l'Udc è PARZIALMENTE riscontrata
            Dim rowsBianchi() As DataRow = dsPick.Tables("MOVPIC").Select("NOT(mp_quant <= mp_quantriscr OR mp_quantriscr = 0)")
            For Each rowBianco As DataRow In rowsBianchi
                rowBianco("xx_status") = "N"
                rowBianco("backcolor_row") = Color.White.ToArgb
            Next
            ' -
            dsPick.Tables("MOVPIC").AcceptChanges()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Only wraps MostraColonneEssenziali. It returns True even if that method caught and reported
    ''' its own error, and it returns False only when an exception reaches this method.
    ''' </summary>
    Public Overridable Function Colora() As Boolean
        Try
            ' -
            MostraColonneEssenziali()
            ' -
            Return True
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    Public Overridable Sub Annulla()
        Try
            ' Edits are discarded and the unit queue is emptied before the list is reloaded from
            ' the database with the current filter and package.
            dsPick.RejectChanges()
            oClePick.dttNextUdC = New DataTable
            PannelloVisibile("pick")
            ' -
            MostraColonneEssenziali()
            ' -
            If Not oClePick.ApriPick(NTSCInt(dsPick.Tables("TESTPIC").Rows(0)("tp_idpick")), _
                            cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then
                ' ---
                Exit Sub
                ' -
            End If
            ' -
            Colora()
            ' The freshly loaded rows are marked unchanged, so later change tracking shows only
            ' edits made from this point on.
            dsPick.AcceptChanges()
            ' Rebinding after the reload shows the refreshed MOVPIC table.
            dcPick.DataSource = dsPick.Tables("MOVPIC")
            grPick.DataSource = dcPick
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Steps through the entry sequence art, fase, comm, lotto, matri, tco, ubic for the single
    ''' working row dttDati.Rows(0). Each step either shows its panel and waits for input, or calls
    ''' this method again for the next step when the item does not use that field. Some steps fill
    ''' in their value from queued EAN128 data or from the barcode.
    ''' </summary>
    Public Overridable Sub ProssimaRichiesta(ByVal strTipo As String)
        Try
            ' With no step given, the next one follows the panel now visible: fase after item,
            ' comm after phase, and so on, with location wrapping back to item. Only one panel is
            ' expected to be visible; if several were, the last matching If wins.
            If (strTipo = "") Then
                ' ---
                If pnArtico.Visible Then strTipo = "fase"
                If pnFase.Visible Then strTipo = "comm"
                If pnComm.Visible Then strTipo = "lotto"
                If pnLotto.Visible Then strTipo = "matri"
                If pnMatr.Visible Then strTipo = "tco"
                If pnTagl.Visible Then strTipo = "ubic"
                If pnUbicaz.Visible Then strTipo = "art"
                ' -
            End If
            ' -           
            Dim dttRow As DataRow = dttDati.Rows(0)
            ' -
            pnArtico.Visible = False
            pnArtico.Enabled = False
            pnFase.Visible = False
            pnFase.Enabled = False
            pnComm.Visible = False
            pnComm.Enabled = False
            pnLotto.Visible = False
            pnLotto.Enabled = False
            pnMatr.Visible = False
            pnMatr.Enabled = False
            pnTagl.Visible = False
            pnTagl.Enabled = False
            pnUbicaz.Visible = False
            pnUbicaz.Enabled = False
            pnPreFineRiscontro.Visible = False
            pnPreFineRiscontro.Enabled = False
            ' -
            Select Case strTipo
                ' -
                Case "art"
                    ' -
                    dtrSelected = Nothing
                    ' -
                    If NTSCStr(dttRow("UdC")).Trim.Length > 0 Then
                        oClePick.BloccaUdC(NTSCStr(dttRow("UdC")))
                    End If
                    ' -                    
                    dttRow("dQta") = 1
                    dttRow("strTagl") = ""
                    dttRow("strMatr") = ""
                    dttRow("strArt") = ""
                    dttRow("strBc") = ""
                    dttRow("strUbic") = ""
                    ' -1 marks phase, job order and lot as not yet entered. The lot step tests for
                    ' exactly -1 before pre-filling the lot.
                    dttRow("lComm") = -1
                    dttRow("lFase") = -1
                    dttRow("lLotto") = -1
                    dttRow("xx_lottox") = ""
                    dttRow("gesUbic") = "N"
                    dttRow("gesMatr") = "N"
                    dttRow("gesLotti") = "N"
                    dttRow("gesTagl") = "N"
                    dttRow("gesComm") = "N"
                    dttRow("gesFase") = "N"
                    dttRow("UdC") = ""
                    ' -
                    If oClePick.dttNextUdC.Rows.Count = 0 Then
                        ' ---
                        pnArtico.BringToFront()
                        pnArtico.Visible = True
                        pnArtico.Enabled = True
                        edArtico.Focus()
                        ' -
                        strUbicMultiProdotto = ""
                        ' -
                    Else
                        ' ---
                        If oClePick.VerificaArticolo("8", lMaga, bUdC, dttDati.Rows(0), Nothing, Nothing, Nothing) Then
                            edArtico.Text = ""
                            ' ---
                            If oClePick.bCambioAutoLotto Then
                                edLotto.Text = NTSCStr(dttDati.Rows(0)!xx_lottox)
                                edLotto_KeyDown(Me, New KeyEventArgs(Keys.Enter))
                            End If
                            ' ---
                            ProssimaRichiesta("ubic")
                            ' -
                        Else
                            ' ------
                            ' Se è l'ultimo articolo riscontrato dell'UDC resetto
                            ' ------
                            If oClePick.dttNextUdC.Rows.Count = 0 Then
                                ' ---
                                strUbicMultiProdotto = ""
                                If oClePick.strArtNoTrovati <> "" Then
                                    oApp.MsgBoxInfo(oApp.Tr(Me, 129731851199754561, "I seguenti articoli dell'unità di carico non sono presenti nel picking:") & oClePick.strArtNoTrovati)
                                    oClePick.strArtNoTrovati = ""
                                End If
                            End If
                            ' -
                            ProssimaRichiesta("art")
                            ' -
                        End If
                        ' -
                    End If
                    ' -
                Case "fase"
                    ' Only "S" turns on the phase step; any other value skips straight to the job
                    ' order.
                    If (NTSCStr(dttRow("gesFase")) = "S") Then
                        ' A phase taken from the item barcode (> 0) skips the phase panel.
                        If oClePick.nFaseArticoloDaBarcode > 0 Then
                            dttDati.Rows(0)("lFase") = oClePick.nFaseArticoloDaBarcode
                            ProssimaRichiesta("comm")
                            Exit Sub
                        End If
                        ' ---
                        pnFase.BringToFront()
                        pnFase.Visible = True
                        pnFase.Enabled = True
                    Else
                        ProssimaRichiesta("comm")
                    End If
                    ' -
                Case "comm"
                    If (NTSCStr(dttRow("gesComm")) = "S") Then
                        ' ---
                        pnComm.BringToFront()
                        pnComm.Visible = True
                        pnComm.Enabled = True
                        edComm.Focus()
                    Else
                        ProssimaRichiesta("lotto")
                    End If
                    ' -
                Case "lotto"
                    If (NTSCStr(dttRow("gesLotti")) = "S") Then
                        ' ------
                        ' Se da EAN128 è arrivato un Lotto + Qta già accodato..
                        ' ------
                        If (oClePick.strEAN128Lotto.Trim <> "") Then
                            ' ---
                            edLotto.Text = oClePick.strEAN128Lotto
                            edLotto_KeyDown(edLotto, New KeyEventArgs(Keys.Enter))
                            ProssimaRichiesta("matri")
                            Exit Sub
                            ' -
                        Else
                            ' ---
                            pnLotto.BringToFront()
                            pnLotto.Visible = True
                            pnLotto.Enabled = True
                            edLotto.Focus()
                            ' A lot already known (not -1) is pre-filled and submitted, but the
                            ' panel stays visible.
                            If (NTSCInt(dttRow("lLotto")) <> -1) Then
                                edLotto.Text = NTSCStr(dttRow("lLotto"))
                                edLotto_KeyDown(edLotto, New KeyEventArgs(Keys.Enter))
                            End If
                            ' -
                        End If
                    Else
                        ProssimaRichiesta("matri")
                    End If
                    ' -
                Case "matri"
                    If (NTSCStr(dttRow("gesMatr")) = "S") Then
                        ' ---
                        ' Se da EAN128 è arrivato un Matricola + Qta già accodato..
                        ' ------
                        If (oClePick.strEAN128Matric.Trim <> "") Then
                            ' ---
                            dttDati.Rows(0)("strMatr") = oClePick.strEAN128Matric
                            ProssimaRichiesta("tco")
                            Exit Sub
                            ' -
                        Else
                            ' ---
                            pnMatr.BringToFront()
                            pnMatr.Visible = True
                            pnMatr.Enabled = True
                            edMatr.Focus()
                            ' -
                        End If
                    Else
                        ProssimaRichiesta("tco")
                    End If
                    ' -
                Case "tco"
                    ' The size panel appears only while no size has been entered for the item.
                    If (NTSCInt(dttRow("gesTagl")) <> 0 And NTSCStr(dttRow("strTagl")).Trim = "") Then
                        pnTagl.BringToFront()
                        pnTagl.Visible = True
                        pnTagl.Enabled = True
                    Else
                        ProssimaRichiesta("ubic")
                    End If
                    ' -
                Case "ubic"
                    ' Any value other than "N" turns on location entry. A location kept in
                    ' strUbicMultiProdotto is submitted automatically in place of asking the user.
                    If (NTSCStr(dttRow("gesUbic")) <> "N") Then
                        ' ---
                        If (strUbicMultiProdotto.Trim = "") Then
                            ' ---
                            pnUbicaz.BringToFront()
                            ' The suggested location is requested before the panel is shown.
                            oClePick.UbicazioneConsigliata(lMaga, dttRow, lbUbic.Text)
                            pnUbicaz.Visible = True
                            pnUbicaz.Enabled = True
                            edUbic.Focus()
                        Else
                            pnUbicaz.Visible = True
                            pnUbicaz.Enabled = True
                            ' The stored location goes through the same Enter handler as typed
                            ' input. The field is then cleared so the next entry starts empty.
                            edUbic.Text = strUbicMultiProdotto
                            edUbic_KeyDown(Me, New KeyEventArgs(Keys.Enter))
                            edUbic.Text = ""
                        End If
                        ' -
                    Else
                        ' ---
                        pnUbicaz.Visible = True
                        pnUbicaz.Enabled = True
                        ' Without location handling, twelve dashes ("------------") are submitted
                        ' as the location. An empty Enter then follows, unless a summary before or
                        ' after the check is enabled. In that case the location panel stays
                        ' visible.
                        edUbic.Text = "".PadLeft(12, "-"c)
                        edUbic_KeyDown(Me, New KeyEventArgs(Keys.Enter))
                        If oClePick.bResocontoDopoRiscontro = False And oClePick.bResocontoPrimaRiscontro = False Then
                            edUbic.Text = ""
                            edUbic_KeyDown(Me, New KeyEventArgs(Keys.Enter))
                        Else
                            Exit Sub
                        End If
                    End If
            End Select
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
End Class
