' Drives the scan-and-confirm steps of a picking form. Pressing Return in the commessa,
' serial-number or location field validates the input, stores it in row 0 of dttDati and moves on
' through ProssimaRichiesta. The location handler is the main path. It checks the location, has
' oClePick find the matching pick row in dtrSelected and can check the stock held there. It then
' either opens the "prefine" panel or calls CompletaRiscontro, which writes the data into the pick
' rows, saves, recolours the grid and may run the location handler again with an empty field. Most
' command buttons drop the current request through Annulla, and the Leave handlers keep focus in a
' field while its panel is shown.
Imports SytaVan.CLN__STD

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

#Region " Dichiarazione variabili "

#End Region

#Region " Form Designer "

#End Region

    ''' <summary>
    ''' Returns early on any key other than Return. A non-numeric code leaves the typed text in
    ''' place, while a code that fails the COMMESS lookup through ValCodiceDb resets the field to
    ''' "0". In both cases the label turns red and the error sound plays.
    ''' </summary>
    Public Overridable Sub edComm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edComm.KeyDown
        Dim strDesc As String
        Dim dttTmp As DataTable
        Try
            ' Reset on every key press, so a red error label clears as soon as the user types
            ' again.
            lbComm.BackColor = Color.Transparent
            If Not e.KeyCode = Keys.Return Then Return
            If edComm.Text.Trim = "" Then Return
            If Not IsNumeric(edComm.Text) Then
                lbComm.BackColor = Color.Red
                SuonoErrore()
                Return
            End If
            strDesc = ""
            dttTmp = Nothing
            If Not oMenu.ValCodiceDb(edComm.Text, DittaCorrente, "COMMESS", "N", strDesc, dttTmp, "", "", "") Then
                lbComm.BackColor = Color.Red
                SuonoErrore()
                edComm.Text = "0"
                Return
            End If
            ' Safe to convert here because IsNumeric has already passed, so "12" is stored as the
            ' integer 12.
            dttDati.Rows(0)!lComm = NTSCInt(edComm.Text)
            edComm.Text = "0"
            ProssimaRichiesta("")
            MostraColonneEssenziali()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edMatr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edMatr.KeyDown
        Try
            If Not e.KeyCode = Keys.Return Then Return
            If edMatr.Text.Trim = "" Then Return
            ' The serial is written into dttDati before VerificaMatricolaInGriglia runs, so a
            ' rejected serial stays in row 0 and the field keeps its text for correction.
            dttDati.Rows(0)!strMatr = edMatr.Text
            If Not oClePick.VerificaMatricolaInGriglia(dttDati) Then Return
            edMatr.Text = ""
            ProssimaRichiesta("")
            MostraColonneEssenziali()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edUbic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edUbic.KeyDown
        Dim dtrT() As DataRow
        Dim dttEsist As New DataTable
        Dim nPos As Integer
        Try
            lbUbic.BackColor = Color.Transparent
            ' When gesUbic is anything other than "N", the article and package labels are cleared
            ' too, because the location checks below colour them together with the location label.
            If NTSCStr(dttDati.Rows(0)!gesUbic) <> "N" Then
                lbArtico.BackColor = Color.Transparent
                lbPacco.BackColor = Color.Transparent
            End If
            If Not e.KeyCode = Keys.Return Then Return

            ' An empty Return refreshes the grid instead of checking a location. With bPocheRighe
            ' the pick is reloaded and rebound; otherwise only the selected row is recoloured.
            ' Focus then goes to the quantity field, prefilled from mp_quantriscr of the current
            ' grid row, or to edMLotto. If both are visible, edMLotto takes focus last.
            If edUbic.Text.Trim = "" Then
                If oClePick.bPocheRighe Then
                    If Not oClePick.ApriPick(NTSCInt(dsPick.Tables("TESTPIC").Rows(0)!tp_idpick), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then Return
                    Colora()
                    dsPick.AcceptChanges()
                    ' The grid position is saved and restored around the rebinding so the user
                    ' stays on the same row.
                    nPos = dcPick.Position
                    dcPick.DataSource = dsPick.Tables("MOVPIC")
                    grPick.DataSource = dcPick
                    dcPick.Position = nPos
                Else
                    CambiaColore(dtrSelected)
                End If
                If ckBestFit.Checked Then grvPick.BestFitColumns()
                edUbic.Text = ""
                ProssimaRichiesta("")
                If edQta.Visible Then
                    edQta.TextDec = NTSCDec(grvPick.NTSGetCurrentDataRow()!mp_quantriscr)
                    edQta.Focus()
                End If
                If edMLotto.Visible Then edMLotto.Focus()
                Return
            End If

            ' The location must first pass TrascoUbicaz for warehouse lMaga. A failure clears the
            ' field so the next scan starts empty.
            If Not oClePick.TrascoUbicaz(edUbic.Text, lMaga) Then
                lbUbic.BackColor = Color.Red
                SuonoErrore()
                edUbic.Text = ""
                Return
            End If

            ' A False result returns with no colour or sound here. A True result with dtrSelected
            ' still Nothing means no pick row matches, and all three labels turn red.
            If Not oClePick.VerificaUbicazioneInGriglia(edUbic.Text, dttDati, dtrSelected, grvPick.NTSGetCurrentDataRow()) Then Return

            If dtrSelected Is Nothing Then
                edUbic.Text = ""
                lbUbic.BackColor = Color.Red
                lbArtico.BackColor = Color.Red
                lbPacco.BackColor = Color.Red
                SuonoErrore()
                Return
            End If

            ' Stock check: a shortage is flagged when this warehouse and location has no existence
            ' row, or its xx_quant is below dQta (for example 3 against 5). strUltimaUbic
            ' suppresses the warning when the same location is scanned again in a row. It is
            ' stored only after the prompt is accepted or skipped, so answering No warns again on
            ' the next scan.
            If oClePick.bControllaEsistenzaUbic Then
                If Not oClePick.TrovaEsistUbic(dtrSelected, dttEsist) Then Return
                dtrT = dttEsist.Select("xx_maga = " & lMaga & " AND xx_ubicaz = '" & NTSCStr(edUbic.Text) & "'")
                If dtrT.Length = 0 OrElse NTSCDec(dtrT(0)!xx_quant) < NTSCDec(dttDati.Rows(0)!dQta) Then
                    If strUltimaUbic <> edUbic.Text Then
                        lbUbic.BackColor = Color.Yellow
                        lbArtico.BackColor = Color.Yellow
                        lbPacco.BackColor = Color.Yellow
                        SuonoErrore()
                        ' Setting -1 asks with Yes as default, -2 asks with No as default, and any
                        ' other value (default "0") only shows the yellow labels and the sound,
                        ' then goes on with the pick.
                        Select Case NTSCInt(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ControllaEsistenzaUbicazione", "0", " ", "0"))
                            Case -1
                                If Not oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129405981833022167, "L'ubicazione '|" & edUbic.Text & "|' non dispone di una quantità sufficiente." & vbCrLf & "Procedere ugualmente con il prelievo?")) = System.Windows.Forms.DialogResult.Yes Then Return
                            Case -2
                                If Not oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 130299339271085016, "L'ubicazione '|" & edUbic.Text & "|' non dispone di una quantità sufficiente." & vbCrLf & "Procedere ugualmente con il prelievo?")) = System.Windows.Forms.DialogResult.Yes Then Return
                        End Select
                        strUltimaUbic = edUbic.Text
                    End If
                Else
                    ' Enough stock clears the remembered location, so a later shortage at the same
                    ' place warns again.
                    strUltimaUbic = ""
                End If
            End If

            ' The location reaches dttDati only after every check above has passed.
            dttDati.Rows(0)!strUbic = edUbic.Text

            ' In this mode completion is deferred: the prefine panel opens, and cmdPreFineOk_Click
            ' later calls CompletaRiscontro.
            If oClePick.bResocontoPrimaRiscontro Then
                PannelloVisibile("prefine")
                Return
            End If

            CompletaRiscontro()

            If Not oClePick.bResocontoDopoRiscontro Then
                ' Auto-advance: when the selected row is fully checked (mp_quant <= mp_quantriscr)
                ' and has a real location, not just blanks or underscores, the handler calls
                ' itself with an empty field and takes the refresh branch. For example, quantity
                ' 10, checked 10, location "A01" recurses, while location "___" does not.
                If dtrSelected IsNot Nothing AndAlso NTSCDec(dtrSelected!mp_quant) <= NTSCDec(dtrSelected!mp_quantriscr) AndAlso NTSCStr(dtrSelected!mp_ubicaz).Trim(" "c, "_"c) <> "" Then
                    edUbic.Text = ""
                    edUbic_KeyDown(Me, New KeyEventArgs(Keys.Return))
                End If
            End If
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True at the end. It returns False when the reload in prefine mode fails, and also on
    ''' an exception, since that is the Boolean default after the Catch. A save failure only shows a
    ''' message and does not change the result.
    ''' </summary>
    Public Overridable Function CompletaRiscontro() As Boolean
        Dim i As Integer
        Try
            oClePick.DaDatiAPick(dtrSelected, cbPaccoInUso.SelectedValue, lMaga, dttDati)

            ' Moves the grid to the first Added or Modified MOVPIC row, which is the row just
            ' touched. If no row has changed, the position is left as it was.
            For i = 0 To dsPick.Tables("MOVPIC").Rows.Count - 1
                If dsPick.Tables("MOVPIC").Rows(i).RowState = DataRowState.Added Or dsPick.Tables("MOVPIC").Rows(i).RowState = DataRowState.Modified Then
                    dcPick.Position = i
                    Exit For
                End If
            Next

            ' When a report follows confirmation, the save is skipped here.
            If Not oClePick.bResocontoDopoRiscontro Then
                If Not oClePick.SalvaMov() Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128817732414375000, "Errore durante il salvataggio dei dati."))
                    SuonoErrore()
                End If
            End If

            CambiaColore(dtrSelected)

            If oClePick.bPocheRighe Then
                If ckBestFit.Checked Then grvPick.BestFitColumns()
                MostraColonneEssenziali()
            End If

            If oClePick.bDaMultiUdC Then
                ' With multiple load units, only the first pass stores the location and runs the
                ' location handler with an empty field, which takes the refresh branch. Once
                ' strUbicMultiProdotto is set, later passes skip this.
                If strUbicMultiProdotto = "" Then
                    strUbicMultiProdotto = edUbic.Text
                    edUbic.Text = ""
                    edUbic_KeyDown(Me, New KeyEventArgs(Keys.Return))
                End If
            Else
                strUbicMultiProdotto = ""
                ' Articles of the load unit that were not found are shown once, then cleared so
                ' the message does not repeat.
                If oClePick.strArtNoTrovati <> "" Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 129731857406527053, "I seguenti articoli dell'unità di carico non sono presenti nel picking:") & oClePick.strArtNoTrovati)
                    oClePick.strArtNoTrovati = ""
                End If
            End If

            edUbic.Text = ""
            SuonoOk()

            If oClePick.bResocontoDopoRiscontro Then PannelloVisibile("resoc")

            If oClePick.bResocontoPrimaRiscontro Then
                ' Splits off what is still unchecked, for example mp_quant 10 minus mp_quantriscr
                ' 6 leaves 4. The pick is then reloaded from the TESTPIC header id and rebound.
                oClePick.Spezza(dtrSelected, NTSCDec(dtrSelected!mp_quant) - NTSCDec(dtrSelected!mp_quantriscr), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick)
                If Not oClePick.ApriPick(NTSCInt(dsPick.Tables("TESTPIC").Rows(0)!tp_idpick), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then Return False
                Colora()
                dsPick.AcceptChanges()
                dcPick.DataSource = dsPick.Tables("MOVPIC")
                grPick.DataSource = dcPick
            End If

            Return True
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Function

    Public Overridable Sub edPreFineRisc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edPreFineRisc.KeyDown
        Try
            ' Return in the checked-quantity field acts as the OK button. Handled stops any
            ' further processing of the key.
            If e.KeyCode = Keys.Return Then
                cmdPreFineOk_Click(Me, Nothing)
                e.Handled = True
            End If
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdModifica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdModifica.Click
        Try
            ' Unlocks the checked quantity for editing and hides the button for the rest of this
            ' panel display.
            edRiscontrata.Enabled = True
            cmdModifica.Visible = False
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdConferma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConferma.Click
        Try
            ' A checked quantity above the quantity to pick is refused: with 5 to pick, 6 is
            ' rejected and 5 is accepted. VerificoQtaCorretta then applies its own check before
            ' the grid is refreshed the same way as an empty location scan.
            If NTSCDec(edDaPrelevare.Text) < NTSCDec(edRiscontrata.Text) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 129953761065291203, "La quantità riscontrata deve essere uguale o minore a quella da riscontrare."))
                Return
            End If

            If Not oClePick.VerificoQtaCorretta(cbPaccoInUso.SelectedValue, edRiscontrata.Text, dtrSelected) Then Return

            If oClePick.bPocheRighe Then
                If Not oClePick.ApriPick(NTSCInt(dsPick.Tables("TESTPIC").Rows(0)!tp_idpick), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then Return
                Colora()
                dsPick.AcceptChanges()
                dcPick.DataSource = dsPick.Tables("MOVPIC")
                grPick.DataSource = dcPick
            Else
                CambiaColore(dtrSelected)
            End If
            If ckBestFit.Checked Then grvPick.BestFitColumns()
            edUbic.Text = ""
            pnFineRiscontro.Visible = False
            pnFineRiscontro.Enabled = False
            PannelloVisibile("pick")
            If edQta.Visible Then edQta.Focus()
            ' If both fields are visible, edMLotto ends up with the focus.
            If edMLotto.Visible Then edMLotto.Focus()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdPreFineAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreFineAnnulla.Click
        Try
            Annulla()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdPreFineOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreFineOk.Click
        Try
            ValidaLastControl()
            ' Same rule as cmdConferma_Click, here applied to the prefine panel fields.
            If NTSCDec(edPreFineDaPrel.Text) < NTSCDec(edPreFineRisc.Text) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 129882833374910143, "La quantità riscontrata deve essere uguale o minore a quella da riscontrare."))
                Return
            End If
            ' The entered checked quantity is written to the selected row before CompletaRiscontro
            ' runs, so the value is already in place when that method computes its split.
            dtrSelected!mp_quantriscr = edPreFineRisc.Text
            CompletaRiscontro()
            PannelloVisibile("pick")
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The phase, size, lot, commessa, serial and location buttons all drop the current request
    ''' through Annulla. The phase and size buttons first clear their label colour.
    ''' </summary>
    Public Overridable Sub cmdFase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFase.Click
        Try
            lbFase.BackColor = Color.Transparent
            Annulla()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdTagl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagl.Click
        Try
            lbTagl.BackColor = Color.Transparent
            Annulla()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdLotto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLotto.Click
        Try
            Annulla()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdComm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdComm.Click
        Try
            Annulla()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdMatr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMatr.Click
        Try
            Annulla()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdUbic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUbicaz.Click
        Try
            Annulla()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edLotto_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edLotto.Leave
        Try
            ' While its panel is visible, the field pulls focus back when it is left, so input
            ' stays in it until the panel is hidden.
            If pnLotto.Visible Then edLotto.Focus()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edComm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edComm.Leave
        Try
            If pnComm.Visible Then edComm.Focus()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edUbic_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edUbic.Leave
        Try
            ' Focus is not pulled back when the quantity panel is also visible, so it can move to
            ' the quantity field.
            If pnUbicaz.Visible And Not pnQta.Visible Then edUbic.Focus()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edMatr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edMatr.Leave
        Try
            If pnMatr.Visible Then edMatr.Focus()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdPick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPick.Click
        Try
            ' Runs the package-selection handler to refresh the pick for the current package, then
            ' shows the pick panel.
            cbPaccoInUso_SelectedValueChanged(Me, Nothing)
            PannelloVisibile("pick")
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
