' Handles the tool-panel actions of a picking form: showing panels, editing the quantity or lot of
' the focused movement row, splitting a row, printing product labels, and processing article and
' lot scans. Handlers pass validation and saving to oClePick; most then reload dsPick through
' ApriPick or Spezza, call AcceptChanges, and rebind the MOVPIC table to grPick through the dcPick
' binding source. Scanning runs in steps: edArtico validates the article and fills dttDati.Rows(0)
' along with the phase and cut combos. The lot, phase and cut handlers then write more fields into
' that same row, and ProssimaRichiesta moves to the next prompt. Every handler catches its
' exceptions and passes them to GestError.
Imports SytaVan.CLN__STD

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

    ''' <summary>
    ''' Builds a cod/val table, has oClePick fill it, binds it to cbEstremi, preselects the focused
    ''' row's mp_rigapick, then shows the "estr" panel and hides pnInfo.
    ''' </summary>
    Public Overridable Sub cmdEstremi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEstremi.Click
        Dim strErr As String
        Dim dttEstr As New DataTable
        Try
            If grvPick Is Nothing Then Exit Sub
            dttEstr.Columns.Add("cod")
            dttEstr.Columns.Add("val")
            If grvPick.RowCount <> 0 Then
                ' The grid's focused row handle is used directly as the index into the MOVPIC rows
                ' to read the pick id.
                If Not oClePick.ComponiComboEstremi(NTSCInt(dsPick.Tables("MOVPIC").Rows(grvPick.FocusedRowHandle)("mp_idpick")), dttEstr) Then
                    Exit Sub
                End If
            Else
                ' With an empty grid there is no movement row, so the selected package value is
                ' passed negated instead; for example, package 5 is sent as -5.
                If Not oClePick.ComponiComboEstremi(-NTSCInt(cbPaccoInUso.SelectedValue), dttEstr) Then Exit Sub
            End If
            ' Binding only happens after a successful fill; a failed fill exits and leaves the
            ' combo as it was.
            cbEstremi.DataSource = dttEstr
            cbEstremi.ValueMember = "cod"
            cbEstremi.DisplayMember = "val"
            ' Preselection only happens when a row is focused; values are compared as strings
            ' because ValueMember is the text column "cod".
            If grvPick.RowCount <> 0 Then cbEstremi.SelectedValue = NTSCStr(dsPick.Tables("MOVPIC").Rows(grvPick.FocusedRowHandle)("mp_rigapick"))
            PannelloVisibile("estr")
            pnInfo.Visible = False
            pnInfo.Enabled = False
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Dispatches on strTipoInfo: "A", "U" and "B" run the matching detail handler. Any other value
    ''' only switches to the info panel.
    ''' </summary>
    Public Overridable Sub cmdDetArtico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDetArtico.Click
        Dim strErr As String
        Try
            Select Case strTipoInfo
                Case "A"
                    cmdEsistenza_Click(Me, Nothing)
                Case "U"
                    cmdEsisubic_Click(Me, Nothing)
                Case "B"
                    cmdBarcode_Click(Me, Nothing)
            End Select
            PannelloVisibile("info")
            pnInfo.Visible = False
            pnInfo.Enabled = False
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub cmdEtichetArtico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEtichetArtico.Click
        Dim i As Integer
        Dim lReturn As Integer = 0
        Dim strSelFormula As String = ""
        Dim strNumEtic As String = ""
        Dim objRet As Object
        Dim lTabId As Integer
        Dim strErr As String

        Try
            ' A table instance id is taken and cleared before use, so the TTSTCO rows written for
            ' this print are kept apart under that id. It is cleared again after printing.
            lTabId = oMenu.GetTblInstId("TTSTCO", False)
            oMenu.ResetTblInstId("TTSTCO", False, lTabId)

            strNumEtic = oApp.InputBoxNew(oApp.Tr(Me, 128835928506598588, "Numerico di etichette da stampare:"), "")
            ' Stops before any insert when the answer is empty, not numeric or zero; for example,
            ' "abc" or "0" end the handler.
            If strNumEtic = "" Or Not IsNumeric(strNumEtic) Or NTSCDec(strNumEtic) = 0 Then Exit Sub
            ' Writes the TTSTCO label rows for the current grid row, repeated by the requested
            ' count.
            If Not oClePick.InserisciTTSTCO_Articolo(lTabId, NTSCInt(strNumEtic), grvPick.NTSGetCurrentDataRow()) Then Exit Sub

            ' Prints to the last used printer without a printer prompt; both flags are set back
            ' the other way after the print loop.
            oMenu.ReportUseLastPrinter = True
            oMenu.ReportSetprinter = False
            'Compongo la stringa per la selection formula
            strSelFormula = "{TTSTCO.codditt} = '" & DittaCorrente & "' AND " & "{TTSTCO.instid} = " & lTabId
            objRet = oMenu.ReportPEInit(oApp.Ditta, Me, "Bsvestco", "Reports2", " ", 0, Me.nDestin, "BSVESTCO.RPT", False, "Stampa etichette prodotto", False)
            If (objRet IsNot Nothing) Then
                ' objRet is a two-dimensional array whose second index runs over report jobs.
                ' Element 0 is the job handle and element 2 is a formula resolved against
                ' strSelFormula; each job gets its selection formula and is then run.
                For i = LBound(objRet, 2) To UBound(objRet, 2)
                    lReturn = oMenu.PESetSelectionFormula(NTSCInt(CType(objRet, Array).GetValue(0, i)), CrpeResolveFormula(Me, CStr(CType(objRet, Array).GetValue(2, i)), strSelFormula))
                    lReturn = oMenu.ReportPEVai(NTSCInt(CType(objRet, Array).GetValue(0, i)))
                Next i
            End If

            oMenu.ReportSetprinter = True
            oMenu.ReportUseLastPrinter = False
            oMenu.ResetTblInstId("TTSTCO", False, lTabId)
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub cmdSpezza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSpezza.Click
        Dim strErr As String
        Dim strNuovoQta As String
        Dim lNewRow As Integer
        Dim row() As DataRow
        Try
            ' The suggested default is mp_quant minus mp_quantriscr; for example, 10 and 4 give 6.
            strNuovoQta = oApp.InputBoxNew(oApp.Tr(Me, 128806287718197991, "Quantità da assegnare alla nuova riga (deve essere minore di |" & NTSCStr(grvPick.NTSGetCurrentDataRow()("mp_quant")) & "|)"), NTSCStr(NTSCDec(grvPick.NTSGetCurrentDataRow()("mp_quant")) - NTSCDec(grvPick.NTSGetCurrentDataRow()("mp_quantriscr"))), False)
            If strNuovoQta.Trim = "" Then Exit Sub

            ' Dots become commas, so "2.5" is converted as "2,5".
            strNuovoQta = strNuovoQta.Replace(".", ",")

            ' Non-numeric, zero or negative answers are rejected with a message.
            If Not IsNumeric(strNuovoQta) Or NTSCDec(strNuovoQta) <= 0 Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128806289038197991, "Non è stato inserito un numero valido"))
                Exit Sub
            End If
            ' The new quantity must be strictly below mp_quant: with mp_quant 10, the value 10 is
            ' refused and 9.5 is accepted.
            If NTSCDec(strNuovoQta) >= NTSCDec(grvPick.NTSGetCurrentDataRow()("mp_quant")) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128806299447853484, "La quantità specificata è superiore o uguale a quella attualmente riscontrata"))
                Exit Sub
            End If

            ' Spezza splits the row and reloads dsPick; the grid is recoloured and rebound
            ' afterwards.
            If Not oClePick.Spezza(grvPick.NTSGetCurrentDataRow(), NTSCDec(strNuovoQta), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then Exit Sub
            Colora()
            dsPick.AcceptChanges()
            dcPick.DataSource = dsPick.Tables("MOVPIC")
            grPick.DataSource = dcPick
            If ckBestFit.Checked Then grvPick.BestFitColumns()
            ' Finds the row with the highest mp_riga, and the loop then locates its index so the
            ' binding source can focus it. This works because the position matches the table row
            ' index.
            row = dsPick.Tables("MOVPIC").Select("MAX(mp_riga) = mp_riga")

            If row.Length > 0 Then
                For lNewRow = 0 To dsPick.Tables("MOVPIC").Rows.Count - 1
                    If NTSCInt(dsPick.Tables("MOVPIC").Rows(lNewRow)("mp_riga")) = NTSCInt(row(0)("mp_riga")) Then
                        dcPick.Position = lNewRow
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Brings the filter panel forward and hides the tools panel.
    ''' </summary>
    Public Overridable Sub cmdVistrattato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVistrattato.Click
        Dim strErr As String
        Try
            pnFiltro.BringToFront()
            pnFiltro.Visible = True
            pnFiltro.Enabled = True
            Me.pnStrum.Visible = False
            Me.pnStrum.Enabled = False
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub cmdModificaQta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdModificaQta.Click
        Dim strErr As String
        Try
            pnQta.BringToFront()
            ' Switches to the quantity tool, and SettaLottoQta prepares the lot/quantity editors.
            StrumentoAttivo("qta")
            SettaLottoQta()
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub edQta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edQta.KeyDown
        Dim strErr As String
        Dim dr As DataRow
        Try
            ' The label colour is reset on every key, so an earlier red error mark clears as soon
            ' as the user types again.
            lbLottoQta.BackColor = Color.Transparent
            If e.KeyCode <> Keys.Return Then Exit Sub
            If grvPick.RowCount = 0 Then Exit Sub
            dr = grvPick.NTSGetCurrentDataRow()
            ' Accepted range is 0 to mp_quant inclusive: with mp_quant 5, the value 5 passes and 6
            ' turns the label red and plays the error sound.
            If CLN__STD.NTSCDec(edQta.Text) >= 0 And CLN__STD.NTSCDec(edQta.Text) <= CLN__STD.NTSCDec(dr("mp_quant")) Then
                If Not oClePick.VerificoQtaCorretta(cbPaccoInUso.SelectedValue, edQta.Text, dr) Then Exit Sub

                ' When bPocheRighe is set, the whole pick is reloaded and rebound; otherwise only
                ' the current row's colour is updated.
                If oClePick.bPocheRighe Then
                    If Not oClePick.ApriPick(CLN__STD.NTSCInt(dsPick.Tables("TESTPIC").Rows(0).Item("tp_idpick")), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then Exit Sub
                    dsPick.AcceptChanges()
                    dcPick.DataSource = dsPick.Tables("MOVPIC")
                    grPick.DataSource = dcPick
                Else
                    CambiaColore(dr)
                End If

                MostraColonneEssenziali()
                SuonoOk()
                SettaLottoQta()
                edArtico.Focus()
            Else
                lbLottoQta.BackColor = Color.Red
                SuonoErrore()
            End If
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub edMLotto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edMLotto.KeyDown
        Dim strErr As String
        Dim dr As DataRow
        Dim lLotto As Integer
        Try
            lbLottoQta.BackColor = Color.Transparent
            If e.KeyCode <> Keys.Return Then Exit Sub
            If grvPick.RowCount = 0 Then Exit Sub
            dr = grvPick.NTSGetCurrentDataRow()
            ' VerificaLotto turns the typed text into the numeric lot through lLotto for the row's
            ' article; a failure marks the label red.
            If Not oClePick.VerificaLotto(edMLotto.Text, NTSCStr(dr("mp_codart")), lLotto) Then
                lbLottoQta.BackColor = Color.Red
                SuonoErrore()
                Exit Sub
            End If
            dr("mp_lotto") = lLotto

            Dim dttTmp As New DataTable
            ' Looks up the ANALOTTI record for this lot and article, so its lot code text can be
            ' copied into mp_codalflot.
            oMenu.ValCodiceDb(lLotto.ToString, DittaCorrente, "ANALOTTI", "N", "", dttTmp, NTSCStr(dr("mp_codart")), "", "")

            ' Reads the first result row, so the lookup must return at least one row for the lot
            ' just verified.
            dr("mp_codalflot") = NTSCStr(dttTmp.Rows(0)("alo_lottox"))

            ' The row changes are saved through SalvaMov before focus goes back to the article
            ' field.
            If Not oClePick.SalvaMov() Then Exit Sub
            edArtico.Focus()
            MostraColonneEssenziali()
            SuonoOk()
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdLottoQta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLottoQta.Click
        Dim strErr As String
        Try
            ' The button caption shows the mode it switches to: a caption equal to strLottoMess
            ' means the quantity editor is showing, so a click shows the lot editor and sets the
            ' caption to "Quantità".
            If cmdLottoQta.Text = strLottoMess Then
                cmdLottoQta.Text = oApp.Tr(Me, 129869041894210526, "Quantità")
                edQta.Visible = False : edQta.Enabled = False
                edMLotto.Visible = True : edMLotto.Enabled = True
                SettaLottoQta()
                edMLotto.Focus()
            Else
                cmdLottoQta.Text = strLottoMess
                edQta.Visible = True : edQta.Enabled = True
                SettaLottoQta()
                edQta.Focus()
                edMLotto.Visible = False : edMLotto.Enabled = False
            End If
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdCancQta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancQta.Click
        Dim strErr As String
        Try
            ' Uses the same caption test to decide which editor is active, then clears only that
            ' one: the quantity becomes "0", or the lot becomes empty.
            If cmdLottoQta.Text = strLottoMess Then
                edQta.Text = "0"
            Else
                edMLotto.Text = ""
            End If
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cbPaccoInUso_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPaccoInUso.SelectedValueChanged
        Dim strErr As String

        Try
            ' These guards skip the reload while no pick has been loaded yet.
            If dsPick Is Nothing Then Exit Sub
            If dsPick.Tables("TESTPIC").Rows.Count = 0 Then Exit Sub

            If Not oClePick.ApriPick(CLN__STD.NTSCInt(dsPick.Tables("TESTPIC").Rows(0).Item("tp_idpick")), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then Exit Sub
            Colora()
            dsPick.AcceptChanges()
            dcPick.DataSource = dsPick.Tables("MOVPIC")
            grPick.DataSource = dcPick
            If ckBestFit.Checked Then grvPick.BestFitColumns()
            SettaLottoQta()
            ' The global package is stored only after ApriPick succeeds, so a failed reload keeps
            ' the previous value.
            oClePick.strPaccoGlob = cbPaccoInUso.SelectedValue
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cbFiltro_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFiltro.SelectedValueChanged
        Dim strErr As String

        Try
            ' Zero heights mean the grid sizes are not set yet, so nothing happens, not even the
            ' filter label update.
            If lMaxHeightGrv = 0 Or lMinHeightGrv = 0 Then Exit Sub

            ' The "T" filter gets the tall grid; every other filter gets the short one.
            If cbFiltro.SelectedValue = "T" Then grPick.Height = lMaxHeightGrv Else grPick.Height = lMinHeightGrv
            lbFiltro.Text = oApp.Tr(Me, 128880010248210784, "Filtro: ") & cbFiltro.SelectedItem.ToString
            If dsPick Is Nothing Then Exit Sub
            If dsPick.Tables("TESTPIC").Rows.Count = 0 Then Exit Sub
            ' Pending movement changes are saved before reloading with the new filter; if the save
            ' fails, the grid keeps the old filter's data.
            If Not oClePick.SalvaMov() Then Exit Sub
            If Not oClePick.ApriPick(CLN__STD.NTSCInt(dsPick.Tables("TESTPIC").Rows(0).Item("tp_idpick")), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then Exit Sub
            Colora()
            dsPick.AcceptChanges()
            ' A new BindingSource is created here, while the other reload paths reuse dcPick.
            dcPick = New BindingSource()
            dcPick.DataSource = dsPick.Tables("MOVPIC")
            grPick.DataSource = dcPick
            If ckBestFit.Checked Then grvPick.BestFitColumns()
            ' The focused-row handler is called by hand so that row-dependent UI follows the
            ' rebound grid.
            grvPick_NTSFocusedRowChanged(Me, Nothing)
            oClePick.strWhereGlob = cbFiltro.SelectedValue
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub edArtico_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edArtico.KeyDown
        Dim strErr As String
        Dim dttFasi As New DataTable
        Dim dttTagl As New DataTable
        Dim nFase As Integer
        Try
            lbArtico.BackColor = Color.Transparent
            lbPacco.BackColor = Color.Transparent
            If Not IsBis() Then
                ' Outside Bis mode, each key's name is appended with a "§" separator; for example,
                ' "A" then "1" add "A§D1§". The text is cleared after each verification, whether
                ' it passes or fails.
                oClePick.strEAN128Barcode &= e.KeyCode.ToString & "§"
            End If

            ' Processing starts only on Enter with a non-blank field.
            If e.KeyCode <> Keys.Return Then Exit Sub
            If Me.edArtico.Text.Trim = "" Then Exit Sub


            ' VerificaArticolo checks the code against lMaga. It sets bUdC, nFase and row 0 of
            ' dttDati, and fills the phase and cut tables.
            If Not oClePick.VerificaArticolo(Me.edArtico.Text, lMaga, bUdC, dttDati.Rows(0), dttFasi, nFase, dttTagl) Then
                lbArtico.BackColor = Color.Red
                lbPacco.BackColor = Color.Red
                Me.edArtico.Text = ""
                ' A failure also resets the pending UdC table, so a later scan does not reuse it.
                oClePick.dttNextUdC = New DataTable
                SuonoErrore()
                oClePick.strEAN128Barcode = ""
                Exit Sub
            End If
            oClePick.strEAN128Barcode = ""

            cbFase.DataSource = dttFasi
            cbFase.ValueMember = "cod"
            cbFase.DisplayMember = "val"
            ' The phase returned in nFase by VerificaArticolo is preselected.
            cbFase.SelectedValue = NTSCStr(nFase)

            cbTagl.DataSource = dttTagl
            cbTagl.ValueMember = "cod"
            cbTagl.DisplayMember = "val"

            ' For a UdC, the lot can be entered automatically from xx_lottox by simulating Enter
            ' on edLotto, and the next prompt is the location.
            If bUdC Then
                Me.edArtico.Text = ""
                'Cambio automatico del lotto per UdC
                If oClePick.bCambioAutoLotto Then
                    Me.edLotto.Text = CLN__STD.NTSCStr(dttDati.Rows(0).Item("xx_lottox"))
                    edLotto_KeyDown(Me, New KeyEventArgs(Keys.Return))
                End If
                ProssimaRichiesta("ubic")
            Else
                Me.edArtico.Text = ""
                ProssimaRichiesta("")
            End If
            MostraColonneEssenziali()
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            ' Changes made to the dataset before the exception are rolled back.
            dsPick.RejectChanges()
        End Try

    End Sub

    Public Overridable Sub edArtico_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edArtico.Validated
        Dim strErr As String

        Try
            ' In Bis mode, leaving the field runs the same Enter processing, since keystrokes are
            ' not collected in that mode.
            If IsBis() Then Call edArtico_KeyDown(edArtico, New KeyEventArgs(Keys.Return))
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub cmdFaseok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFaseok.Click
        Dim strErr As String
        Try
            lbFase.BackColor = Color.Transparent
            ' Stores the chosen phase in dttDati row 0, which the later steps read, then moves on.
            dttDati.Rows(0).Item("lFase") = cbFase.SelectedValue
            ProssimaRichiesta("")
            MostraColonneEssenziali()
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdTaglok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTaglok.Click
        Dim strErr As String
        Try
            lbFase.BackColor = Color.Transparent
            ' Stores the chosen cut in strTagl; only lbFase has its colour reset here.
            dttDati.Rows(0).Item("strTagl") = cbTagl.SelectedValue
            ProssimaRichiesta("")
            MostraColonneEssenziali()
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    Public Overridable Sub edLotto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edLotto.KeyDown
        Dim strErr As String
        Dim lLotto As Integer = 0

        Try
            lbLotto.BackColor = Color.Transparent
            If e.KeyCode <> Keys.Return Then Exit Sub
            If edLotto.Text.Trim = "" Then Exit Sub

            ' The lot is checked against the article already stored in dttDati by the article
            ' scan.
            If Not oClePick.VerificaLotto(edLotto.Text, NTSCStr(dttDati.Rows(0).Item("strArt")), lLotto) Then
                lbLotto.BackColor = Color.Red
                SuonoErrore()
                edLotto.Text = ""
                Exit Sub
            End If

            ' The numeric lot and its text are written before the grid check, so they stay in
            ' dttDati even if that check fails.
            dttDati.Rows(0).Item("lLotto") = lLotto
            dttDati.Rows(0).Item("xx_lottox") = edLotto.Text
            edLotto.Text = ""

            ' VerificaLottoInGriglia checks the lot against the grid rows; a failure marks the
            ' label red and the prompt does not advance.
            If Not oClePick.VerificaLottoInGriglia(dttDati, lLotto) Then
                lbLotto.BackColor = Color.Red
                SuonoErrore()
                edLotto.Text = ""
                Exit Sub
            End If

            ' For a UdC the prompt is not advanced here, because the article handler already moves
            ' to the location step after the automatic lot entry.
            If Not bUdC Then
                ProssimaRichiesta("")
            End If
            MostraColonneEssenziali()
        Catch ex As Exception
            strErr = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

End Class
