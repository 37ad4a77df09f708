' Handles the option commands of a picking form. The barcode command runs a chain of prompts and
' lookups, each of which can end the operation, before oClePick stores the barcode. The two print
' commands share one pattern: take an instance id for a work table, reset it, fill it through
' oClePick, print a report filtered on company and id, then reset the id again. The package
' handlers keep cbInfoPacco, edNumPacco and the dttCmb display row in step with the package
' selected in cbSoloPacco, and the rest cancel the picking, switch panels or move around the info
' and extremes grids. Each handler sends any exception to GestError.
Imports System.ComponentModel
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__CLI
Imports SytaVan.CLE__MENU
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

#Region " Dichiarazioni "

#End Region

#Region " Codice generato dalla Windows Form Designer "


#End Region

    ''' <summary>
    ''' Asks in turn for barcode, article, phase, unit of measure and size, checking each answer
    ''' before the next prompt, and writes only once every check has passed.
    ''' </summary>
    Public Overridable Sub edMemBC_Click(sender As Object, e As EventArgs) Handles edMemBC.Click
        Dim sBarcode As String = ""
        Dim sArticolo As String = ""
        Dim sFase As String = "0"
        Dim sTaglia As String = ""
        Dim doArticolo As New DataTable
        Dim doTaglia As New DataTable
        Dim sListaVal As String = ""
        Dim sUnMis As String = ""
        Dim bTaglia As Boolean = False

        Try
            ' An empty barcode ends the command with no message, unlike the later prompts, which
            ' report the cancellation.
            sBarcode = oApp.InputBoxNew(oApp.Tr(Me, 128806478243437500, "Inserire il barcode"), "")
            If sBarcode = "" Then Exit Sub

            ' A successful BARCODE lookup means the code is already in use, and the lookup fills
            ' sArticolo with the owning article so the error can name it.
            If oMenu.ValCodiceDb(sBarcode, DittaCorrente, "BARCODE", "S", sArticolo, Nothing, "", "", "") Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128806492679531250, "Barcode già assegnato all'articolo '|" & sArticolo & "|'"))
                Exit Sub
            End If

            sArticolo = oApp.InputBoxNew(oApp.Tr(Me, 128807146454374139, "Inserire il codice articolo"), "")
            If sArticolo = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128807152855936639, "Operazione annullata"))
                Exit Sub
            End If
            ' The ARTICO lookup fills doArticolo, and the With block below reads its first row for
            ' every article attribute.
            If Not oMenu.ValCodiceDb(sArticolo, DittaCorrente, "ARTICO", "S", "", doArticolo, "", "", "") Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128806527761250000, "Codice articolo inesistente"))
                Exit Sub
            End If
            With doArticolo.Rows(0)

                ' The phase is asked only when ar_gesfasi is "S"; otherwise sFase stays "0" and is
                ' passed as 0 to MemorizzaBC.
                If NTSCStr(.Item("ar_gesfasi")) = "S" Then
                    sFase = oApp.InputBoxNew(oApp.Tr(Me, 128807146525467889, "Indicare il numero della fase"), "0")
                    If Not IsNumeric(sFase) Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128806529419843750, "Numero non valido"))
                        Exit Sub
                    End If
                End If

                ' The prompt lists ar_unmis and then ar_unmis2 and ar_confez2 only when they are
                ' non-empty, and offers ar_unmis as the default. For example PZ, an empty second
                ' unit and CF give the choices "PZ, CF".
                sUnMis = oApp.InputBoxNew(oApp.Tr(Me, 128807146376874139, "Specificare l'unità di misura (possibili scelte: |" & NTSCStr(.Item("ar_unmis")) & NTSCStr(IIf(NTSCStr(.Item("ar_unmis2")) <> "", ", " & NTSCStr(.Item("ar_unmis2")), "")) & NTSCStr(IIf(NTSCStr(.Item("ar_confez2")) <> "", ", " & NTSCStr(.Item("ar_confez2")), "")) & "|)"), NTSCStr(.Item("ar_unmis")))
                If sUnMis = "" Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128826452893377348, "Operazione annullata"))
                    Exit Sub
                End If
                ' The answer must equal one of the three unit fields exactly. Because an empty
                ' answer has already been rejected, an empty ar_unmis2 or ar_confez2 can never
                ' match.
                If sUnMis <> NTSCStr(.Item("ar_unmis")) And sUnMis <> NTSCStr(.Item("ar_unmis2")) And sUnMis <> NTSCStr(.Item("ar_confez2")) Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128807152039217889, "L'unità di misura specificata non è associata all'articolo"))
                    Exit Sub
                End If

                ' A size is asked only when the article has a non-zero size table code, and the
                ' TABTAGL row is then loaded into doTaglia.
                If NTSCInt(.Item("ar_codtagl")) <> 0 Then
                    oMenu.ValCodiceDb(NTSCStr(.Item("ar_codtagl")), DittaCorrente, "TABTAGL", "N", "", doTaglia, "", "", "")


                    ' Builds the choice list from the non-blank columns tb_dest01 to tb_dest24,
                    ' each followed by ", ". For example "S, M, " is built, and the Remove below
                    ' trims the trailing ", " to show "S, M".
                    For i As Integer = 1 To 24
                        If NTSCStr(doTaglia.Rows(0).Item("tb_dest" & i.ToString("00"))).Trim <> "" Then
                            sListaVal &= NTSCStr(doTaglia.Rows(0).Item("tb_dest" & i.ToString("00"))) & ", "
                        End If
                    Next

                    sTaglia = oApp.InputBoxNew(oApp.Tr(Me, 128826372304218750, "Indicare la taglia (possibili scelte: |" & sListaVal.Remove(sListaVal.Length - 2) & "|)"), "")
                    If sTaglia = "" Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128807152574842889, "Operazione annullata"))
                        Exit Sub
                    End If

                    ' Compares the untrimmed column values with the typed size, so the answer must
                    ' match a tb_dest value exactly. Blank columns cannot match because an empty
                    ' answer has already been rejected.
                    For i As Integer = 1 To 24
                        If NTSCStr(doTaglia.Rows(0).Item("tb_dest" & i.ToString("00"))) = sTaglia Then bTaglia = True
                    Next
                    If Not bTaglia Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 129683434584415678, "La taglia specificata non è associata all'articolo"))
                        Exit Sub
                    End If

                End If

            End With

            ' When MemorizzaBC returns False the command ends with no message here, so the success
            ' message appears only after a save.
            If Not oClePick.MemorizzaBC(sBarcode, sArticolo, sUnMis, NTSCInt(sFase), sTaglia) Then Exit Sub

            oApp.MsgBoxInfo(oApp.Tr(Me, 128807181592186639, "Barcode salvato correttamente"))

        Catch ex As Exception

            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' Prints overpack labels from TTSTCO rows that oClePick writes under a fresh instance id.
    ''' </summary>
    Public Overridable Sub cmdSovraccolli_Click(ByVal sender As Object, ByVal E As EventArgs) Handles cmdSovraccolli.Click
        Dim sSelect As String = ""
        Dim lRet As Object
        Dim nRetFunc As Integer = 0
        Dim nCodcol As Integer
        Try

            ' The same id is reset before the rows are inserted and again after printing, so it
            ' marks only the rows of this print run.
            nCodcol = oMenu.GetTblInstId("TTSTCO", False)
            oMenu.ResetTblInstId("TTSTCO", False, nCodcol)

            ' The second argument is True when "all packages" is unchecked, so the insert is
            ' limited to the package chosen in cbSoloPacco. A False return stops the command
            ' before any printer setting is changed.
            If Not oClePick.InserisciTTSTCO_Sovraccollo(nCodcol, Not ckTuttiPacchi.Checked, cbSoloPacco.SelectedValue) Then Exit Sub

            ' Set to use the last printer without asking for one. Both flags are put back after
            ' the print loop.
            oMenu.ReportUseLastPrinter = True
            oMenu.ReportSetprinter = False

            ' Restricts the report to the current company and this run's id. With id 42 the
            ' formula ends in "{TTSTCO.instid} = 42".
            sSelect = "{TTSTCO.codditt} = '" & DittaCorrente & "' AND {TTSTCO.instid} = " & nCodcol.ToString()

            ' ReportPEInit returns a two-dimensional array with one column per report job. Row 0
            ' holds the job handle and row 2 the formula text that CrpeResolveFormula combines
            ' with sSelect.
            lRet = oMenu.ReportPEInit(oApp.Ditta, Me, "Bsvestco", "Reports1", " ", 0, nDestin, "BSVESTCO.RPT", False, "Stampa etichette sovraccollo", False)

            If lRet IsNot Nothing Then
                For i As Integer = LBound(lRet, 2) To UBound(lRet, 2)

                    nRetFunc = oMenu.PESetSelectionFormula(NTSCInt(CType(lRet, Array).GetValue(0, i)), CrpeResolveFormula(Me, CStr(CType(lRet, Array).GetValue(2, i)), sSelect))

                    nRetFunc = oMenu.ReportPEVai(NTSCInt(CType(lRet, Array).GetValue(0, i)))
                Next
            End If

            oMenu.ReportSetprinter = True
            oMenu.ReportUseLastPrinter = False
            oMenu.ResetTblInstId("TTSTCO", False, nCodcol)

        Catch ex As Exception

            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the overpack print, but with the TTMOVPAC work table and the packing list
    ''' report BSPKSTET.RPT.
    ''' </summary>
    Public Overridable Sub cmdPack_Click(ByVal sender As Object, ByVal E As EventArgs) Handles cmdPack.Click
        Dim sSelect As String = ""
        Dim lRet As Object
        Dim nRetFunc As Integer = 0
        Dim nCodcol As Integer
        Try

            nCodcol = oMenu.GetTblInstId("TTMOVPAC", False)
            oMenu.ResetTblInstId("TTMOVPAC", False, nCodcol)

            If Not oClePick.InserisciTTMOVPAC_Packing(nCodcol, Not ckTuttiPacchi.Checked, cbSoloPacco.SelectedValue) Then Exit Sub

            oMenu.ReportUseLastPrinter = True
            oMenu.ReportSetprinter = False

            ' Filters the packing list on company and this run's instance id, in the same way as
            ' the overpack print.
            sSelect = "{TTMOVPAC.codditt} = '" & DittaCorrente & "' AND {TTMOVPAC.instid} = " & nCodcol.ToString()

            lRet = oMenu.ReportPEInit(oApp.Ditta, Me, "Bspkstet", "Reports1", " ", 0, nDestin, "BSPKSTET.RPT", False, "Stampa packing list", False)

            If lRet IsNot Nothing Then
                For i As Integer = LBound(lRet, 2) To UBound(lRet, 2)

                    nRetFunc = oMenu.PESetSelectionFormula(NTSCInt(CType(lRet, Array).GetValue(0, i)), CrpeResolveFormula(Me, CStr(CType(lRet, Array).GetValue(2, i)), sSelect))

                    nRetFunc = oMenu.ReportPEVai(NTSCInt(CType(lRet, Array).GetValue(0, i)))
                Next
            End If

            oMenu.ReportSetprinter = True
            oMenu.ReportUseLastPrinter = False
            oMenu.ResetTblInstId("TTMOVPAC", False, nCodcol)

        Catch ex As Exception

            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' Saves the package description typed in cbInfoPacco and adds it to the combo's choices when
    ''' it is new.
    ''' </summary>
    Public Overridable Sub cbInfoPacco_Validated(sender As Object, e As EventArgs) Handles cbInfoPacco.Validated
        Dim bNew As Boolean = False
        Dim RSelPAL As DataRow
        Dim dtStr As DataTable
        Try
            If NTSCStr(cbInfoPacco.EditValue).Trim = "" Then Exit Sub
            dtStr = cbInfoPacco.DataSource

            ' When the combo has no data source yet, a two-column table is built and bound only
            ' after the new value has been added.
            If dtStr Is Nothing Then
                dtStr = New DataTable
                dtStr.Columns.Add("val")
                dtStr.Columns.Add("cod")
                bNew = True
            End If

            ' The typed text is added as both display value and code, and only when no row already
            ' has it as val. CStrSQL quotes it for the Select filter.
            If dtStr.Select("val = " & CStrSQL(cbInfoPacco.EditValue)).Length = 0 Then dtStr.Rows.Add(New String() {NTSCStr(cbInfoPacco.EditValue), NTSCStr(cbInfoPacco.EditValue)})
            If bNew Then
                cbInfoPacco.DataSource = dtStr
                cbInfoPacco.DisplayMember = "val"
                cbInfoPacco.ValueMember = "cod"
            End If

            oClePick.AggiornaDescrUdC(cbSoloPacco.SelectedValue, NTSCStr(cbInfoPacco.EditValue))

            ' Rewrites the dttCmb row of the selected package, keeping the first space-separated
            ' word of its text and replacing the rest. For example "3 Box" with the new
            ' description "Pallet" becomes "3 Pallet".
            RSelPAL = dttCmb.Select("cod = '" & cbSoloPacco.SelectedValue & "'")(0)
            RSelPAL("val") = NTSCStr(RSelPAL.Item("val")).Split(New Char() {" "c})(0) & " " & NTSCStr(cbInfoPacco.EditValue)


        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' Stores the typed package number for the selected package, as converted by NTSCInt.
    ''' </summary>
    Public Overridable Sub edNumPacco_Validated(sender As Object, e As EventArgs) Handles edNumPacco.Validated
        Try
            oClePick.AggiornaNumeroUdC(cbSoloPacco.SelectedValue, NTSCInt(edNumPacco.Text))

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected package's saved description and number. When no row comes back, both
    ''' fields are cleared to "" and "0" so values from the previous package do not remain.
    ''' </summary>
    Public Overridable Sub cbSoloPacco_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbSoloPacco.SelectedValueChanged
        Dim dt As New DataTable
        Try
            oClePick.CaricaDescrNumeroUdC(cbSoloPacco.SelectedValue, dt)
            If dt.Rows.Count = 0 Then
                cbInfoPacco.EditValue = ""
                edNumPacco.Text = "0"
            Else
                cbInfoPacco.EditValue = NTSCStr(dt.Rows(0).Item("tp_despall"))
                edNumPacco.Text = NTSCInt(dt.Rows(0).Item("tp_codcvuo")).ToString()
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub cmdCancella_Click(sender As Object, e As EventArgs) Handles cmdCancella.Click
        Try
            ' The confirmation defaults to No, so pressing Enter does not delete the picking.
            If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128880609532414561, "ATTENZIONE!" & vbCrLf & _
                                                  "Sei davvero sicuro di voler cancellare il picking attuale?")) = Windows.Forms.DialogResult.No Then Exit Sub

            ' The form returns to the initial panel only when Cancella reports success.
            If oClePick.Cancella() Then
                PannelloVisibile("iniz")
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub cmdIndOpz_Click(sender As Object, e As EventArgs) Handles cmdIndOpz.Click
        Try

            ' Runs the cbPaccoInUso change handler with no event arguments so its data is
            ' refreshed before the picking panel is shown.
            cbPaccoInUso_SelectedValueChanged(Me, Nothing)
            PannelloVisibile("pick")

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' The four info arrow buttons move grvInfo by row (up, down) or by column (left, right).
    ''' </summary>
    Public Overridable Sub cmdSuInfo_Click(sender As Object, e As EventArgs) Handles cmdSuInfo.Click
        Try
            grvInfo.MovePrev()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdGiuInfo_Click(sender As Object, e As EventArgs) Handles cmdGiuInfo.Click
        Try
            grvInfo.MoveNext()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdSxInfo_Click(sender As Object, e As EventArgs) Handles cmdSxInfo.Click
        Try
            grvInfo.NTSMovePreviousColunn()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdDxInfo_Click(sender As Object, e As EventArgs) Handles cmdDxInfo.Click
        Try
            grvInfo.NTSMoveNextColunn()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdAnnullaInfo_Click(sender As Object, e As EventArgs) Handles cmdAnnullaInfo.Click
        Try
            ' Returns to the picking panel and makes "info" the active tool again.
            PannelloVisibile("pick")
            StrumentoAttivo("info")

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' The four extremes arrow buttons move grvEstremi by column (right, left) or by row (down,
    ''' up).
    ''' </summary>
    Public Overridable Sub cmdDxEst_Click(sender As Object, e As EventArgs) Handles cmdDxEst.Click
        Try
            grvEstremi.NTSMoveNextColunn()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdSxEst_Click(sender As Object, e As EventArgs) Handles cmdSxEst.Click
        Try
            grvEstremi.NTSMovePreviousColunn()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdGiuest_Click(sender As Object, e As EventArgs) Handles cmdGiuest.Click
        Try
            grvEstremi.MoveNext()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdSuEst_Click(sender As Object, e As EventArgs) Handles cmdSuEst.Click
        Try
            grvEstremi.MovePrev()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' Hides and disables the extremes grid and panel and shows cmdGrigliaEstremi, which is the way
    ''' back to them.
    ''' </summary>
    Public Overridable Sub cmdIndEst_Click(sender As Object, e As EventArgs) Handles cmdIndEst.Click
        Try
            PannelloVisibile("pick")
            grEstremi.Visible = False
            cmdGrigliaEstremi.Visible = True
            pnEstremi.Visible = False
            pnEstremi.Enabled = False
            StrumentoAttivo("info")

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub cmdCancAspetto_Click(sender As Object, e As EventArgs) Handles cmdCancAspetto.Click
        Dim RowC() As DataRow
        Try
            ' Finds the TESTPIC row whose tp_rigapick equals the value selected in cbEstremi and
            ' clears its tp_aspetto. edAspetto is then emptied and focused for a new entry.
            RowC = dsPick.Tables("TESTPIC").Select("tp_rigapick = " & NTSCInt(cbEstremi.SelectedValue))
            RowC(0).Item("tp_aspetto") = ""
            edAspetto.Text = ""
            edAspetto.Focus()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

End Class
