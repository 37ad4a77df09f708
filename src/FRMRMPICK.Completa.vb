' Runs the completion step of a picking form. The Estremi panel fills a detail grid through
' oClePick.Estremi and edits the selected header row of dsPick's TESTPIC table, saving each edit
' at once through oClePick.SalvaTest. The differences and document-creation panels switch views
' through PannelloVisibile and end in Completa, either with no document type or with the
' one-letter code "A", "B" or "C". Completa checks the picking, asks for confirmation, delegates
' the save to oClePick.Completa, may print the created document through Stampa, then clears
' TESTPIC and MOVPIC and returns to the "iniz" panel. Each handler and both routines pass any
' exception to GestError instead of letting it escape.
Imports SytaVan.CLN__STD
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL


#Region " Finestra Estremi ..."
    ''' <summary>
    ''' Runs on every change of cbEstremi. The selected value is used as the tp_rigapick key into
    ''' TESTPIC, while the picking id is always read from the first TESTPIC row. If oClePick.Estremi
    ''' returns False, the grid and edit boxes keep what they showed before.
    ''' </summary>
    Public Overridable Sub cbEstremi_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbEstremi.SelectedValueChanged

        Dim dttEstremi As New DataTable
        Dim bnsEstremi As New BindingSource
        Dim rwTemp() As DataRow
        Dim frmtemp As DevExpress.XtraGrid.StyleFormatCondition

        Try

            ' Estremi fills dttEstremi for the picking id and the selected row number, and also
            ' receives lbEstremi.Text. If TESTPIC has no rows, Rows(0) raises and the error goes
            ' to the catch.
            If oClePick.Estremi(CLN__STD.NTSCInt(dsPick.Tables("TESTPIC").Rows(0).Item("tp_idpick")), CLN__STD.NTSCInt(Me.cbEstremi.SelectedValue), Me.lbEstremi.Text, dttEstremi) = False Then Exit Sub

            bnsEstremi.DataSource = dttEstremi

            ' Accepting changes makes every loaded row start as Unchanged, so only later edits
            ' count as pending.
            dttEstremi.AcceptChanges()

            Me.grEstremi.DataSource = bnsEstremi

            'adatta le colonne della griglia alla finestra
            If Me.ckBestFit.Checked Then
                ' Column widths are refitted only when ckBestFit is ticked; otherwise the designed
                ' widths stay.
                Me.grvEstremi.BestFitColumns()
            End If

            'Carica i dati nei controlli
            rwTemp = dsPick.Tables("TESTPIC").Select("tp_rigapick = " & CLN__STD.NTSCInt(Me.cbEstremi.SelectedValue))

            ' Select returns the header rows whose tp_rigapick equals the selected value, and only
            ' the first match is read. An empty result makes rwTemp(0) raise inside the Try, so
            ' the boxes are left partly filled and GestError reports it.
            Me.edColli.Text = CLN__STD.NTSCStr(rwTemp(0).Item("tp_totcoll"))
            Me.edNetto.Text = CLN__STD.NTSCStr(rwTemp(0).Item("tp_pesonetto"))
            Me.edLordo.Text = CLN__STD.NTSCStr(rwTemp(0).Item("tp_peso"))
            Me.edAspetto.Text = CLN__STD.NTSCStr(rwTemp(0).Item("tp_aspetto"))
            ' Only the exact value "S" ticks the box, and any other value, blank included, leaves
            ' it unticked. When this changes the state, ckChiusa_CheckedChanged can run and write
            ' the flag back with a save.
            Me.ckChiusa.Checked = IIf(CLN__STD.NTSCStr(rwTemp(0).Item("tp_flchiusa")) = "S", True, False)

            ' Every optional column is hidden first and shown again only if at least one row of
            ' dttEstremi holds a real value. This way the grid shows just the columns the current
            ' document uses.
            Me.xx_commeca.Visible = False
            Me.xx_lotto.Visible = False
            Me.xx_matric.Visible = False
            Me.xx_fase.Visible = False
            Me.xx_ubic.Visible = False
            Me.xx_tctaglia.Visible = False

            ' Numeric columns count as filled when not zero; for example, one row with xx_commeca
            ' = 5 is enough to show the column.
            rwTemp = dttEstremi.Select("xx_commeca <> 0")

            If rwTemp.Length <> 0 Then Me.xx_commeca.Visible = True

            rwTemp = dttEstremi.Select("xx_lotto <> ''")

            If rwTemp.Length <> 0 Then Me.xx_lotto.Visible = True

            ' For text columns, empty and single-space values count as unfilled; xx_ubic also
            ' treats the string of twelve dashes as unfilled.
            rwTemp = dttEstremi.Select("xx_ubic <> '' AND xx_ubic <> ' ' AND xx_ubic <> '------------'")

            If rwTemp.Length <> 0 Then Me.xx_ubic.Visible = True

            ' xx_tctaglia and xx_matric use the same empty or single-space test, without the
            ' dashes.
            rwTemp = dttEstremi.Select("xx_tctaglia <> '' AND xx_tctaglia <> ' '")

            If rwTemp.Length <> 0 Then Me.xx_tctaglia.Visible = True

            rwTemp = dttEstremi.Select("xx_matric <> '' AND xx_matric <> ' '")

            If rwTemp.Length <> 0 Then Me.xx_matric.Visible = True

            rwTemp = dttEstremi.Select("xx_fase <> 0")

            If rwTemp.Length <> 0 Then Me.xx_fase.Visible = True

            'Gestione colori
            frmtemp = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.xx_colore, Nothing, "N")
            ' Each condition colours the whole row from the single letter in xx_colore: "N" white,
            ' "V" light green (136, 255, 136), "C" cyan, "G" linen. Rows holding any other value
            ' keep the grid's default look.
            frmtemp.ApplyToRow = True
            frmtemp.Appearance.BackColor = Color.White
            Me.grvEstremi.FormatConditions.Add(frmtemp)

            'Gestione colori
            frmtemp = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.xx_colore, Nothing, "V")
            frmtemp.ApplyToRow = True
            frmtemp.Appearance.BackColor = Color.FromArgb(136, 255, 136)
            Me.grvEstremi.FormatConditions.Add(frmtemp)

            'Gestione colori
            frmtemp = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.xx_colore, Nothing, "C")
            frmtemp.ApplyToRow = True
            frmtemp.Appearance.BackColor = Color.Cyan
            Me.grvEstremi.FormatConditions.Add(frmtemp)

            'Gestione colori
            frmtemp = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.xx_colore, Nothing, "G")
            frmtemp.ApplyToRow = True
            frmtemp.Appearance.BackColor = Color.Linen
            Me.grvEstremi.FormatConditions.Add(frmtemp)

        Catch exc As Exception
            ' GestError receives the exception, the form and the application's error settings; its
            ' returned text is not used here or in the other handlers.
            Dim strTMP As String = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub
    ''' <summary>
    ''' Works in one direction only: the grid is shown and the button that showed it is hidden.
    ''' </summary>
    Public Overridable Sub cmdGrigliaEstremi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGrigliaEstremi.Click
        Try

            grEstremi.Visible = True
            cmdGrigliaEstremi.Visible = False

        Catch exc As Exception
            Dim strTMP As String = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the tick as "S" or "N" in the selected TESTPIC row and saves the header straight
    ''' away, so each toggle is persisted on its own.
    ''' </summary>
    Public Overridable Sub ckChiusa_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckChiusa.CheckedChanged
        Dim rwTemp() As DataRow

        Try
            rwTemp = dsPick.Tables("TESTPIC").Select("tp_rigapick = " & CLN__STD.NTSCInt(Me.cbEstremi.SelectedValue))

            rwTemp(0).Item("tp_flchiusa") = IIf(Me.ckChiusa.Checked, "S", "N")

            oClePick.SalvaTest()
        Catch exc As Exception
            Dim strTMP As String = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' The Validated handlers share one pattern: find the TESTPIC row by the tp_rigapick from
    ''' cbEstremi, copy one edit box into one column, then call SalvaTest. The text is assigned as
    ''' it stands, so the DataRow converts it to the column's type, and text that cannot be
    ''' converted raises and goes to GestError.
    ''' </summary>
    Public Overridable Sub edColli_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edColli.Validated
        Dim rwTemp() As DataRow

        Try
            rwTemp = dsPick.Tables("TESTPIC").Select("tp_rigapick = " & CLN__STD.NTSCInt(Me.cbEstremi.SelectedValue))

            ' tp_totcoll receives the raw text of edColli.
            rwTemp(0).Item("tp_totcoll") = Me.edColli.Text

            oClePick.SalvaTest()

        Catch exc As Exception
            Dim strTMP As String = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as edColli_Validated, writing edLordo into tp_peso.
    ''' </summary>
    Public Overridable Sub edLordo_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edLordo.Validated
        Dim rwTemp() As DataRow

        Try
            rwTemp = dsPick.Tables("TESTPIC").Select("tp_rigapick = " & CLN__STD.NTSCInt(Me.cbEstremi.SelectedValue))

            rwTemp(0).Item("tp_peso") = Me.edLordo.Text

            oClePick.SalvaTest()

        Catch exc As Exception
            Dim strTMP As String = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, writing edNetto into tp_pesonetto.
    ''' </summary>
    Public Overridable Sub edNetto_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edNetto.Validated
        Dim rwTemp() As DataRow

        Try
            rwTemp = dsPick.Tables("TESTPIC").Select("tp_rigapick = " & CLN__STD.NTSCInt(Me.cbEstremi.SelectedValue))

            rwTemp(0).Item("tp_pesonetto") = Me.edNetto.Text

            oClePick.SalvaTest()

        Catch exc As Exception
            Dim strTMP As String = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, writing edAspetto into tp_aspetto.
    ''' </summary>
    Public Overridable Sub edAspetto_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edAspetto.Validated
        Dim rwTemp() As DataRow

        Try
            rwTemp = dsPick.Tables("TESTPIC").Select("tp_rigapick = " & CLN__STD.NTSCInt(Me.cbEstremi.SelectedValue))

            rwTemp(0).Item("tp_aspetto") = Me.edAspetto.Text

            oClePick.SalvaTest()

        Catch exc As Exception
            Dim strTMP As String = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Lets a click on the label flip the checkbox, which in turn runs ckChiusa_CheckedChanged and
    ''' saves.
    ''' </summary>
    Public Overridable Sub lbChiusa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbChiusa.Click
        Dim strTMP As String

        Try
            ckChiusa.Checked = Not ckChiusa.Checked
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


#End Region  '--------------------------------- Fine Finestra Estremi

#Region " Finestra Differenze ..."


    ''' <summary>
    ''' Cancelling from the differences panel goes back to the "opzi" panel.
    ''' </summary>
    Public Overridable Sub cmdAnnDiff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnnDiff.Click
        Dim strTMP As String

        Try
            PannelloVisibile("opzi")
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' When oClePick.bCreaDocumento is set, the user first picks a document type on the "crea"
    ''' panel. Otherwise Completa runs with an empty type, and Stampa is then never reached because
    ''' its guard needs a non-blank type.
    ''' </summary>
    Public Overridable Sub cmdConfDiff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdConfDiff.Click
        Dim strTMP As String

        Try
            If oClePick.bCreaDocumento Then
                PannelloVisibile("crea")
            Else
                Completa()
            End If
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the current row of grvDiff up by one.
    ''' </summary>
    Public Overridable Sub cmdSuDiff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSuDiff.Click
        Dim strTMP As String

        Try
            grvDiff.MovePrev()
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

#End Region  '------------------------------------ Fine Finestra Differenze

#Region " Finestra Crea documento ..."
    ''' <summary>
    ''' Cancelling document creation returns to the "diff" panel, not to "opzi".
    ''' </summary>
    Public Overridable Sub cmdAnnullaCrea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnnullaCrea.Click
        Dim strTMP As String

        Try
            PannelloVisibile("diff")
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Completes with type "B". The returned value only triggers an early exit, and nothing follows
    ''' it.
    ''' </summary>
    Public Overridable Sub cmdCreaDDT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCreaDDT.Click
        Dim strTMP As String

        Try
            If Not Completa("B") Then Exit Sub
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Completes with type "A", the only type for which Stampa builds the NUMCLIPVR customer
    ''' number.
    ''' </summary>
    Public Overridable Sub cmdCreaFattura_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCreaFattura.Click
        Dim strTMP As String

        Try
            Completa("A")
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Completes with type "C".
    ''' </summary>
    Public Overridable Sub cmdCreaCorriesp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCreaCorriesp.Click
        Dim strTMP As String

        Try
            Completa("C")
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Completes without a document type, so no type is passed to oClePick.Completa.
    ''' </summary>
    Public Overridable Sub cmdNoCrea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoCrea.Click
        Dim strTMP As String

        Try
            Completa()
        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " Funzioni ..."

    ' Funzioni particolari
    Public Overridable Function Completa(Optional ByVal strTipoDoc As String = "") As Boolean
        ' Returns True only when the whole sequence succeeds. A refusal or a failed check returns
        ' False, and after an exception the function falls through to its default False.
        Dim strTMP As String
        Dim iAnnoDoc As Integer, iNumDoc As Integer
        Dim strSerieDoc As String = ""
        Dim bEsito As Boolean

        Try

            ' With bImpa set, the fictitious picking pack must be empty. PaccoFittizioVuoto
            ' reports call success as its result and emptiness in bEsito, and either a failed call
            ' or a non-empty pack stops completion.
            If bImpa Then
                If Not oClePick.PaccoFittizioVuoto(Me.dttCmb, bEsito) Then
                    Return False
                Else
                    If Not bEsito Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128847135764521686, "Tutti gli articoli devono essere spostati dal pacco di picking fittizio ai pacchi reali."))
                        Return False
                    End If
                End If
            End If

            ' This confirmation is the last point where the user can stop before anything is
            ' saved.
            If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128834828149965390, "Sei sicuro di voler completare il picking?")) = DialogResult.No Then Return False

            ' Asked only when some picking notes are set not to be updated on completion;
            ' answering No stops before the save.
            If oClePick.NotePrelievoSenzaFlagChiusa Then
                If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128878906086265725, "Su alcune note di prelievo è stato impostato di non aggiornarle al completamento, procedere comunque?" & vbCrLf & "Se si vuole aggiornale andare su Info. -> Estremi Doc. -> e attivare la spunta su 'Aggior. al compl.' sulle note di prelievo in cui non è presente")) = DialogResult.No Then
                    Return False
                End If
            End If


            ' oClePick.Completa performs the save and fills year, series and number of the created
            ' document through its last three arguments, which Stampa later prints. On failure an
            ' error sound plays, and nothing is printed or cleared.
            If Not oClePick.Completa(strTipoDoc, iAnnoDoc, strSerieDoc, iNumDoc) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128834845793026078, "Errore in fase di salvataggio dei dati." & vbCrLf & "Impossibile continuare"))
                SuonoErrore()
                Return False
            End If

            'Documenti
            If oClePick.bStampaDoc And Me.ckStampa.Checked Then
                ' Printing needs oClePick.bStampaDoc, a ticked ckStampa, a non-blank type and a
                ' positive year and number. For example, completing with no type skips printing
                ' even when both flags are on.
                If strTipoDoc.Trim <> "" And iAnnoDoc > 0 And iNumDoc > 0 Then Stampa(strTipoDoc, iAnnoDoc, strSerieDoc, iNumDoc)
            End If

            ' Empty packs are removed and MonoMultiProdotto is called before the local tables are
            ' emptied.
            oClePick.EliminaPacchiVuoti()

            oClePick.MonoMultiProdotto()

            ' After this, TESTPIC has no rows, so handlers that read TESTPIC rows, such as
            ' cbEstremi_SelectedValueChanged, raise until data is loaded again.
            dsPick.Tables("TESTPIC").Clear()
            dsPick.Tables("MOVPIC").Clear()

            PannelloVisibile("iniz")

            Return True

        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Function
    ''' <summary>
    ''' Prints the document identified by type, year, series and number. If GetScorpoValuta returns
    ''' False nothing is printed; otherwise it supplies nValuta and strScorpo, which choose both
    ''' folder and file.
    ''' </summary>
    Public Overridable Sub Stampa(ByVal strTipoDoc As String, ByVal lAnno As Integer, ByVal strSerie As String, _
                                  ByVal lNum As Integer)
        Dim strTMP As String
        Dim lRes As Integer = 0
        Dim strFormula As String = ""
        Dim strReports As String = ""
        Dim bNumCliPVR As Boolean, bUtilKeymag As Boolean
        Dim lNumDati As Integer, lIndex As Integer
        Dim vRep As Object, strNumCliPVR As String
        ' Used for any type code not listed in the Select Case below; for example, "X" prints with
        ' this file name.
        Dim strScorpoValImp As String = "BSVEBOLL.rpt"
        Dim nValuta As Integer
        Dim strScorpo As String = ""
        Try

            If Not oClePick.GetScorpoValuta(strTipoDoc, lAnno, strSerie, lNum, nValuta, strScorpo) Then Exit Sub

            ' With late conversion, the setting text turns into a Boolean, where "0" is False and
            ' other numbers are True. UsaKeymag goes through Val first, so non-numeric text
            ' becomes 0 and then False.
            bNumCliPVR = oMenu.GetSettingBusDitt(DittaCorrente, "OPZIONI", ".", ".", "GestPVR", "0", " ", "0")
            bUtilKeymag = Val(oMenu.GetSettingBusDitt(DittaCorrente, "Bsveboll", "Opzioni", ".", "UsaKeymag", "0", " ", "0"))


            ' The same three-way choice picks both the report folder and the file suffix below.
            ' Nonzero nValuta gives Reports3 and the V files, strScorpo = "S" gives
            ' Reports2 and the C files, and anything else gives Reports1.
            If nValuta <> 0 Then
                strReports = "Reports3"

            Else

                If strScorpo = "S" Then
                    strReports = "Reports2"

                Else
                    strReports = "Reports1"
                End If
            End If


            ' Each group of type codes has its own set of three files, and the same nValuta, then
            ' strScorpo, order picks one. For example, type "B" with nValuta = 0 and strScorpo =
            ' "S" gives "BSVEBOLC.RPT".
            Select Case strTipoDoc

                Case "A", "N", "E", "C", "J", "L"

                    If nValuta <> 0 Then
                        strScorpoValImp = "BSVEFATV.RPT"
                    Else
                        If strScorpo = "S" Then
                            strScorpoValImp = "BSVEFATC.RPT"
                        Else
                            strScorpoValImp = "BSVEFATI.RPT"
                        End If
                    End If

                Case "B", "M", "Z", "T"

                    If nValuta <> 0 Then
                        strScorpoValImp = "BSVEBOLV.RPT"
                    Else
                        If strScorpo = "S" Then
                            strScorpoValImp = "BSVEBOLC.RPT"
                        Else
                            strScorpoValImp = "BSVEBOLL.RPT"
                        End If
                    End If

                Case "W"

                    If nValuta <> 0 Then
                        strScorpoValImp = "BSVEPRBV.RPT"
                    Else
                        If strScorpo = "S" Then
                            strScorpoValImp = "BSVEPRBC.RPT"
                        Else
                            strScorpoValImp = "BSVEPRBN.RPT"
                        End If
                    End If

                Case "F", "I"

                    If nValuta <> 0 Then
                        strScorpoValImp = "BSVERIFV.RPT"
                    Else
                        If strScorpo = "S" Then
                            strScorpoValImp = "BSVERIFC.RPT"
                        Else
                            strScorpoValImp = "BSVERIFI.RPT"
                        End If
                    End If

                Case "S"

                    If nValuta <> 0 Then
                        strScorpoValImp = "BSVEFRFV.RPT"
                    Else
                        If strScorpo = "S" Then
                            strScorpoValImp = "BSVEFRFC.RPT"
                        Else
                            strScorpoValImp = "BSVEFRFI.RPT"
                        End If
                    End If

            End Select

            ' Both printer flags on oMenu are set before the report jobs are initialised.
            oMenu.ReportUseLastPrinter = True
            oMenu.ReportSetprinter = False

            'Imposta il numero di cliente
            strNumCliPVR = ""
            ' The customer number is built only for type "A" with GestPVR on; otherwise
            ' strNumCliPVR stays empty.
            If strTipoDoc = "A" Then
                If bNumCliPVR Then
                    strNumCliPVR = oMenu.GetSettingBusDitt(DittaCorrente, "OPZIONI", ".", ".", "NsNumCliPVR", "", " ", "")
                    ' Left-pads to six characters: "1234" runs the loop twice and gives "001234".
                    ' A value already six or more long is left as it is, because the loop range is
                    ' empty.
                    For lIndex = 1 To 6 - Len(strNumCliPVR)
                        strNumCliPVR = "0" & strNumCliPVR
                    Next
                    If nValuta = 0 Then
                        ' The prefix depends on both the current currency and nValuta. With EUR and
                        ' nValuta = 0, "001234" becomes "03001234" before the check value is
                        ' appended. With nValuta nonzero, the EUR and non-EUR prefixes are
                        ' swapped.
                        strNumCliPVR = IIf(oApp.ValutaCorrente = "EUR", "03", "01").ToString & strNumCliPVR
                    Else
                        strNumCliPVR = IIf(oApp.ValutaCorrente = "EUR", "01", "03").ToString & strNumCliPVR
                    End If
                    ' calcolaPVRCheck derives a suffix from the prefixed number, and the suffix is
                    ' appended to it.
                    strNumCliPVR = strNumCliPVR & CLN__STD.calcolaPVRCheck(strNumCliPVR)
                End If
            End If

            ' Runs before the jobs are initialised, under the same fixed name "BSVEBOLL" that
            ' ReportPEInit receives.
            Me.oClePick.RunQueryBeforePrint("BSVEBOLL")


            ' Restricts MOVMAG to the current company and this document's key, leaving out
            ' mm_stasino 'N'. Company, series and type are quoted, while year and number are
            ' inserted as bare numbers.
            strFormula = "{MOVMAG.codditt} = '" & DittaCorrente & "' AND {MOVMAG.mm_anno} = " & lAnno & " AND {MOVMAG.mm_numdoc} = " & lNum & " AND {MOVMAG.mm_serie} = '" & strSerie & "' AND {MOVMAG.mm_tipork} = '" & strTipoDoc & "' AND {MOVMAG.mm_stasino} <> 'N'"
            ' With UsaKeymag on, KEYMAG rows must also match the MOVMAG warehouse.
            If bUtilKeymag Then strFormula = strFormula & " AND {KEYMAG.km_magaz} = {MOVMAG.mm_magaz}"
            ' Type "B" additionally leaves out rows with mm_stasino 'D'.
            If strTipoDoc = "B" Then strFormula = strFormula & " AND {MOVMAG.mm_stasino}<>'D'"


            ' As used below, the result holds one column per report job from index 1. Row 0 is the
            ' job handle, row 2 its own selection text, rows 3–12 formula names and rows 13–22
            ' their texts. Nothing returned means a silent exit.
            vRep = oMenu.ReportPEInit(DittaCorrente, Me, "BSVEBOLL", strReports, strTipoDoc, 0, nDestin, strScorpoValImp, False, "Stampa documento", False)
            If vRep Is Nothing Then Exit Sub

            For lIndex = 1 To UBound(vRep, 2)

                ' For "B", every job gets PREZZOINBOLLA = 'N'; for "A", every job gets the quoted
                ' customer number.
                If strTipoDoc = "B" Then lRes = oMenu.PESetFormula(CLN__STD.NTSCInt(vRep(0, lIndex)), "PREZZOINBOLLA", "'N'")
                If strTipoDoc = "A" Then lRes = oMenu.PESetFormula(CLN__STD.NTSCInt(vRep(0, lIndex)), "NUMCLIPVR", "'" & strNumCliPVR & "'")
                ' The job's selection text from row 2 is resolved together with strFormula, and
                ' the result becomes the job's record selection.
                lRes = oMenu.PESetSelectionFormula(CLN__STD.NTSCInt(vRep(0, lIndex)), CrpeResolveFormula(Me, CStr(vRep(2, lIndex)), strFormula))

                ' Sets up to ten extra formulas per job. Blank names are skipped, and each name is
                ' paired with the text ten rows further down; for example, the name in row 4 uses
                ' the text in row 14.
                For lNumDati = 3 To 12
                    If Trim(CStr(vRep(lNumDati, lIndex))) <> "" Then lRes = oMenu.PESetFormula(CLN__STD.NTSCInt(vRep(0, lIndex)), CStr(vRep(lNumDati, lIndex)), CrpeResolveFormula(Me, CStr(vRep(lNumDati + 10, lIndex)), ""))
                Next

                ' Each job runs as soon as its formulas are set; the lRes codes are never checked.
                lRes = oMenu.ReportPEVai(CLN__STD.NTSCInt(vRep(0, lIndex)))

            Next

        Catch exc As Exception
            strTMP = GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

#End Region


End Class
