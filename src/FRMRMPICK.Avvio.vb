' Runs the picking form's startup, shutdown and first-screen flow. Load prepares the controls and
' the picking object oClePick. ActivatedFirst sizes the form, copies saved and option settings
' into oClePick, builds the one-row dttDati table, and stacks every panel on the same area so that
' the screen can be switched by showing one panel. Closing is refused while a working panel is in
' front, and three checkbox states are saved either way. The new-note path lists free notes,
' rechecks the chosen one, creates and opens its UdC, loads the pick into dsPick and marks its
' headers closed before showing the pick panel.
Imports System.Data.SqlClient
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__APP
Imports SytaVan.CLE__MSGERR
Imports System.Drawing.Printing

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

    Public Overridable Sub FRMRMPICK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Controls are initialised before anything below reads or changes them.
            InitControls()

            ' oClePick is initialised before it is given the current company and any of its flags
            ' are set.
            oClePick.InitExt()

            strLottoMess = oApp.Tr(Me, 129869042056864694, "Lotto")

            oClePick.PassaDitta(DittaCorrente)

            CaratteriGrandi()

            ' Extended mode depends only on the 32768 bit of the company's module mask, so a mask
            ' of 32769 turns it on and a mask of 16384 leaves it off.
            If (oMenu.ModuliExtDittaDitt(DittaCorrente) And 32768) <> 0 Then
                oClePick.bExtended = True
            End If
            NTSDisableEnterComeTab()

            lbNote.Text = ""

            GctlSetRoules()

            GctlApplicaDefaultValue(False)
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRMRMPICK_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ActivatedFirst
        Try
            ' On a desktop the size is fixed at 640x480 only for the STD and BIGCHAR input modes,
            ' and other modes keep the designer size. On a handheld the form goes borderless and
            ' fills the primary screen from the origin, with the minimum size lowered so it can
            ' shrink that far.
            If IsPalmare = False Then
                If oApp.strInputMode = "STD" Or oApp.strInputMode = "BIGCHAR" Then
                    Me.Height = 480
                    Me.Width = 640
                    Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                    Me.MinimumSize = New Size(640, 480)
                End If
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.Height = Windows.Forms.Screen.PrimaryScreen.Bounds.Height
                Me.Width = Windows.Forms.Screen.PrimaryScreen.Bounds.Width
                Me.Top = 0
                Me.Left = 0
                Me.MinimumSize = New Size(100, 100)
            End If

            ' Saved flags use "-1" for true and "0" for false, which CBool turns into True and
            ' False. SoloPacco is stored inverted, so a saved "-1" leaves ckTuttiPacchi unchecked.
            ckBestFit.Checked = CBool(oMenu.GetSettingBus("BSRMPICK", "RECENT", ".", "AutoDimCol", "-1", " ", "-1"))
            ckTuttiPacchi.Checked = Not CBool(oMenu.GetSettingBus("BSRMPICK", "RECENT", ".", "SoloPacco", "-1", " ", "-1"))
            ckImpacchetta.Checked = CBool(oMenu.GetSettingBus("BSRMPICK", "RECENT", ".", "PackSuccessivo", "0", " ", "0"))

            '----------------------------------------------
            ' OPZIONI DI AVVIO
            '----------------------------------------------
            oClePick.lRefresh = NTSCInt(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "MaxRigheRefresh", "100", " ", "100"))
            ' Each option is read with its own default, which is used when the key is absent, and
            ' the result is copied into a flag on oClePick before any note is opened.
            oClePick.bUsaNumeroPacchiComeColli = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "UsaNumeroPacchiComeColli", "0", " ", "0"))
            oClePick.bCambioAutoLotto = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "IgnoraLottiAttribuitiInNote", "0", " ", "0"))
            oClePick.bConsideraMovInCorso = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ConsideraMovimentiInCorso", "0", " ", "0"))
            oClePick.bControllaEsistenzaUbic = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ControllaEsistenzaUbicazione", "0", " ", "0"))
            ' The misspelled legacy key is read first, and the current key is read only when the
            ' legacy one is false. Either key set to true therefore enables document creation.
            oClePick.bCreaDocumento = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ChiediCraezioneDocumento", "0", " ", "0")) 'vecchio nome, ora 'ChiediCreazioneDocumento'
            If Not oClePick.bCreaDocumento Then
                oClePick.bCreaDocumento = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ChiediCreazioneDocumento", "0", " ", "0"))
            End If
            oClePick.bStampaDoc = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "StampaDopoCreazioneDoc", "0", " ", "0"))
            ' PadLeft(1) guarantees at least one character, so an empty series becomes a single
            ' space and a series such as "A" is left as it is.
            oClePick.strSerieDDT = NTSCStr(oMenu.GetSettingBus("BSRMPICK", "OPZIONIUT", ".", "SerieDDT", " ", " ", " ")).PadLeft(1, " "c)
            oClePick.strSerieFattura = NTSCStr(oMenu.GetSettingBus("BSRMPICK", "OPZIONIUT", ".", "SerieFattura", " ", " ", " ")).PadLeft(1, " "c)
            oClePick.strSerieCorrispettivo = NTSCStr(oMenu.GetSettingBus("BSRMPICK", "OPZIONIUT", ".", "SerieCorrispettivo", " ", " ", " ")).PadLeft(1, " "c)
            oClePick.bUltimoCarico = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "PropostaUbicazPerDataUltimoCarico", "0", " ", "0"))
            oClePick.bResocontoDopoRiscontro = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "MostraResocontoDopoRiscontroRiga", "0", " ", "0"))
            oClePick.bResocontoPrimaRiscontro = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "MostraResocontoPrimaRiscontroRiga", "0", " ", "0"))
            oClePick.bConsentiModificaQtaArtUbic = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ModificaQtaArtUbic", "0", " ", "0"))
            ' This flag is read from the BSVEBOLL section rather than BSRMPICK. Val makes any
            ' non-zero number true, so "2" enables it, while text that does not start with a
            ' number gives 0 and leaves it false.
            oClePick.bRiportaPesoColliNota = Val(oMenu.GetSettingBus("BSVEBOLL", "OPZIONI", ".", "RiportaPesoColliNotaPrelievo", "0", " ", "0")) <> 0 'N.B.: la chiave è presa dalla bsveboll
            oClePick.bProponiUbicStock = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ProponiUbicStockSeNoQta", "0", " ", "0"))
            oClePick.bAssegnaPerRiga = CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ProponiAssegnazionePerRiga", "0", " ", "0"))
            oClePick.bCompletaResiduoMinoreDi1SeRiscontratoQta1 = Val(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "CompletaResiduoMinoreDi1SeRiscontratoQta1", "0", " ", "0")) <> 0

            ' ckStampa is made visible and enabled only when printing after creation is on.
            ' Otherwise it keeps its designer state.
            If oClePick.bStampaDoc Then
                GctlSetVisEnab(ckStampa, True)
            End If

            ' cmdSpezza is hidden when bUltimoCarico is off, but MostraPulsanteSpezza then shows
            ' it regardless. When bUltimoCarico is on and that key is off, the button keeps its
            ' designer visibility.
            If Not oClePick.bUltimoCarico Then
                cmdSpezza.Visible = False
            End If
            If CBool(oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "MostraPulsanteSpezza", "0", " ", "0")) Then
                cmdSpezza.Visible = True
            End If

            ' Columns added by name alone are String columns, so quantities and flags are held
            ' here as text.
            dttDati.Columns.Add("dQta")
            dttDati.Columns.Add("strTagl")
            dttDati.Columns.Add("strMatr")
            dttDati.Columns.Add("strArt")
            dttDati.Columns.Add("strUbic")
            dttDati.Columns.Add("strBc")
            dttDati.Columns.Add("lComm")
            dttDati.Columns.Add("lFase")
            dttDati.Columns.Add("lLotto")
            dttDati.Columns.Add("xx_lottox") 'stringa completa del lotto
            dttDati.Columns.Add("gesUbic")
            dttDati.Columns.Add("gesMatr")
            dttDati.Columns.Add("gesLotti")
            dttDati.Columns.Add("gesTagl")
            dttDati.Columns.Add("gesComm")
            dttDati.Columns.Add("gesFase")
            dttDati.Columns.Add("UdC")

            ' The single empty row gives the scan fields a row to be stored in.
            dttDati.Rows.Add()

            ' Dock su tutti i panels per avere un ridimensionamento automatico
            pnInizio.Dock = DockStyle.Fill
            ' Fill docking keeps the full-screen panels sized to the form when it is resized.
            pnNuovo.Dock = DockStyle.Fill
            pnApri.Dock = DockStyle.Fill
            pnPick.Dock = DockStyle.Fill
            pnPacco.Dock = DockStyle.Fill
            pnOpz.Dock = DockStyle.Fill
            pnInformazioni.Dock = DockStyle.Fill
            pnEstremi.Dock = DockStyle.Fill
            pnDiff.Dock = DockStyle.Fill
            pnCreaDoc.Dock = DockStyle.Fill
            pnFineRiscontro.Dock = DockStyle.Fill
            pnPreFineRiscontro.Dock = DockStyle.Fill

            ' Each pack grid takes half the client height less 56, so a 480-pixel client area
            ' gives each grid 184 pixels.
            grPacco1.Height = NTSCInt(Me.ClientRectangle.Height / 2) - 56
            grPacco2.Height = NTSCInt(Me.ClientRectangle.Height / 2) - 56

            ' These values set how many rows each drop-down list shows before it scrolls.
            cbPaccoInUso.Properties.DropDownRows = 7
            cbPacco1.Properties.DropDownRows = 5
            cbPacco2.Properties.DropDownRows = 5

            cbFase.Properties.DropDownRows = 7
            cbTagl.Properties.DropDownRows = 7

            ' From here on, closing the form is refused unless the start panel is showing.
            bAvviato = True


            '***********************************************
            ' Prima schermata: PULSANTI INIZIALI
            '***********************************************

            ' Per ogni pannello:
            ' impostare Location uguale rispetto al pannello pnInizio
            ' impostare Size uguale rispetto al pannello pnInizio. Non serve impostare Dock

            PannelloVisibile("iniz")

            'pannelli opzioni "Nuovo", "Apri", "Pick", "Pacco"
            pnNuovo.Location = pnInizio.Location
            ' Every full-screen panel copies pnInizio's position and size, so whichever one is
            ' shown covers the same area.
            pnApri.Location = pnInizio.Location
            pnPick.Location = pnInizio.Location
            pnPacco.Location = pnInizio.Location
            pnOpz.Location = pnInizio.Location
            pnInformazioni.Location = pnInizio.Location
            pnEstremi.Location = pnInizio.Location
            pnDiff.Location = pnInizio.Location
            pnCreaDoc.Location = pnInizio.Location
            pnFineRiscontro.Location = pnInizio.Location
            pnPreFineRiscontro.Location = pnInizio.Location
            pnNuovo.Size = pnInizio.Size
            pnApri.Size = pnInizio.Size
            pnPick.Size = pnInizio.Size
            pnPacco.Size = pnInizio.Size
            pnOpz.Size = pnInizio.Size
            pnInformazioni.Size = pnInizio.Size
            pnEstremi.Size = pnInizio.Size
            pnDiff.Size = pnInizio.Size
            pnCreaDoc.Size = pnInizio.Size
            pnFineRiscontro.Size = pnInizio.Size
            pnPreFineRiscontro.Size = pnInizio.Size

            ' The scan-input sub-panels overlap pnArtico exactly. KeyDown uses whichever of them
            ' is visible to decide where typed keys go.
            pnFase.Location = pnArtico.Location
            pnFase.Size = pnArtico.Size
            pnComm.Location = pnArtico.Location
            pnComm.Size = pnArtico.Size
            pnLotto.Location = pnArtico.Location
            pnLotto.Size = pnArtico.Size
            pnMatr.Location = pnArtico.Location
            pnMatr.Size = pnArtico.Size
            pnTagl.Location = pnArtico.Location
            pnTagl.Size = pnArtico.Size
            pnUbicaz.Location = pnArtico.Location
            pnUbicaz.Size = pnArtico.Size


            ' WARNING :
            ' Imposto il dock DOPO
            ' perchè altrimenti il "sizing" dei pannelli si fa
            ' complicato

            pnMenu.Dock = DockStyle.Bottom
            ' Each bottom bar copies pnMenu's size and position before its own Dock is set, so all
            ' bottom bars share pnMenu's height.
            pnMov.Size = pnMenu.Size
            pnMov.Location = pnMenu.Location
            pnMov.Dock = DockStyle.Bottom

            pnStrum.Size = pnMenu.Size
            pnStrum.Location = pnMenu.Location
            pnStrum.Dock = DockStyle.Bottom

            pnInfo.Size = pnMenu.Size
            pnInfo.Location = pnMenu.Location
            pnInfo.Dock = DockStyle.Bottom

            ' With strVersoSchermo "O", the filter and quantity panels take the full main area.
            ' Otherwise they become bottom bars the same size as pnMenu.
            If strVersoSchermo = "O" Then
                With pnFiltro
                    .Size = pnInizio.Size
                    .Location = pnInizio.Location
                End With
                With pnQta
                    .Location = pnInizio.Location
                    .Size = pnInizio.Size
                End With
            Else
                With pnFiltro
                    .Size = pnMenu.Size
                    .Location = pnMenu.Location
                    .Dock = DockStyle.Bottom
                End With
                With pnQta
                    .Location = pnMenu.Location
                    .Size = pnMenu.Size
                    .Dock = DockStyle.Bottom
                End With
            End If

            ' The pack-movement bar overlays the pack menu bar with the same size and position.
            With pnMoviPacco
                .Size = pnMenuPacco.Size
                .Location = pnMenuPacco.Location
            End With

        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRMRMPICK_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Once startup has finished, the close is cancelled whenever the start panel is
            ' hidden, so the user has to return to the start screen first. The settings below are
            ' saved even when the close is cancelled.
            If bAvviato And Not pnInizio.Visible Then
                e.Cancel = True
            End If
            ' Values are written back in the same "-1"/"0" form that ActivatedFirst reads, with
            ' SoloPacco inverted again to match.
            oMenu.SaveSettingBus("BSRMPICK", "RECENT", ".", "AutoDimCol", IIf(ckBestFit.Checked, "-1", "0").ToString, " ", "NS.", "...", "...")
            oMenu.SaveSettingBus("BSRMPICK", "RECENT", ".", "SoloPacco", IIf(ckTuttiPacchi.Checked, "0", "-1").ToString, " ", "NS.", "...", "...")
            oMenu.SaveSettingBus("BSRMPICK", "RECENT", ".", "PackSuccessivo", IIf(ckImpacchetta.Checked, "-1", "0").ToString, " ", "NS.", "...", "...")
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRMRMPICK_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Any exception raised while the pick data set and its binding are being disposed is
            ' ignored, so closing goes ahead.
            dsPick.Dispose()
            dcPick.Dispose()
        Catch
        End Try
    End Sub

    Public Overridable Sub FRMRMPICK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Typed keys are left alone while any list, pack, option, information, difference or
            ' document-details panel is in front.
            If (pnInizio.Visible) Then
                Return
            End If

            If (pnNuovo.Visible) Then
                Return
            End If
            If (pnApri.Visible) Then
                Return
            End If
            If pnPacco.Visible Then
                Return
            End If
            If pnOpz.Visible Then
                Return
            End If
            If pnInformazioni.Visible Then
                Return
            End If
            If pnDiff.Visible Then
                Return
            End If
            If pnEstremi.Visible Then
                Return
            End If
            ' Arrow keys return here and are never redirected, so they keep their normal effect on
            ' the focused control.
            If (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                Return
            End If
            ' Redirection happens only on the pick panel while neither quantity editor is showing.
            ' The sub-panels are checked in a fixed order and the first visible one wins, and
            ' nothing is done when its field already has focus, because the key already reaches
            ' it.
            If pnPick.Visible And Not edQta.Visible And Not edMLotto.Visible Then
                If pnArtico.Visible Then
                    If edArtico.Focused Then
                    Else
                        edArtico.Focus()
                        ' A key whose name has one character, such as Keys.A, is resent as that
                        ' text. A top-row digit such as Keys.D5 is resent as "5", and any other
                        ' key, such as Enter, goes to the field's own KeyDown handler.
                        If e.KeyCode.ToString.Length = 1 Then
                            NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                        ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                            NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                        Else
                            edArtico_KeyDown(Me, e)
                        End If
                    End If
                ElseIf pnLotto.Visible Then
                    If edLotto.Focused Then
                    Else
                        edLotto.Focus()
                        ' Unlike the article field, this field and the ones below send top-row
                        ' digits (key names D0 to D9) to the handler instead of resending them as
                        ' text.
                        If e.KeyCode.ToString.Length = 1 Then
                            NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                        Else
                            edLotto_KeyDown(Me, e)
                        End If
                    End If
                ElseIf pnComm.Visible Then
                    If edComm.Focused Then
                    Else
                        edComm.Focus()
                        If e.KeyCode.ToString.Length = 1 Then
                            NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                        Else
                            edComm_KeyDown(Me, e)
                        End If
                    End If
                ElseIf pnMatr.Visible Then
                    If edMatr.Focused Then
                    Else
                        edMatr.Focus()
                        If e.KeyCode.ToString.Length = 1 Then
                            NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                        Else
                            edMatr_KeyDown(Me, e)
                        End If
                    End If
                ElseIf pnUbicaz.Visible Then
                    If edUbic.Focused Then
                    Else
                        edUbic.Focus()
                        If e.KeyCode.ToString.Length = 1 Then
                            NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                        Else
                            edUbic_KeyDown(Me, e)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdNuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuovo.Click
        Dim Dtable As New DataTable
        Dim oBind As New BindingSource
        Try
            ' When ListaNuovo fails, the method returns early and the start panel stays in front.
            ' Otherwise the list is bound through a BindingSource and the new-note panel is shown.
            If Not oClePick.ListaNuovo(Dtable) Then Exit Sub
            oBind.DataSource = Dtable
            grNuovo.DataSource = oBind
            If ckBestFit.Checked Then grvNuovo.BestFitColumns()
            PannelloVisibile("nuov")
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApri.Click
        Dim Dtable As New DataTable
        Dim oBind As New BindingSource
        Try
            ' The "all operators" checkbox is passed through to ListaApri, which fills the table
            ' that is bound to the open-notes grid.
            If Not oClePick.ListaApri(ckTuttiOperat.Checked, Dtable) Then Exit Sub
            oBind.DataSource = Dtable
            grApri.DataSource = oBind
            If ckBestFit.Checked Then grvApri.BestFitColumns()
            PannelloVisibile("apri")
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        Try
            ' The flag is set before closing, so FormClosing still refuses the close whenever the
            ' start panel is hidden.
            bAvviato = True
            Me.Close()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdAnnullaNuovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnnullaNuovo.Click
        Try
            ' Cancelling the new-note list simply brings the start panel back to the front.
            PannelloVisibile("iniz")
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdConfermaNuovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdConfermaNuovo.Click
        Dim Dt As New DataTable
        Dim i As Integer
        Try
            ' An empty grid means there is no note to take, so the method stops with an error
            ' message.
            If grvNuovo.RowCount = 0 Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128826233233853543, "Note di prelievo non presenti"))
                Exit Sub
            End If

            ' The free-note list is reloaded because the grid may be out of date. For example, if
            ' the selected note has tb_codpick 15 and the fresh table has no row with that code,
            ' Select returns nothing, the user is told that another operator has taken the note,
            ' and the list is refreshed.
            If Not oClePick.ListaNuovo(Dt) Then Exit Sub

            ' Se arrivo in modalita' nuovo, faccio un ricalcolo e vedo se la nota selezionata e' ancora libera
            If Dt IsNot Nothing And grvNuovo.NTSGetCurrentDataRow() IsNot Nothing Then
                ' Verifico se la nota selezionata e' ancora di prelievo, se non lo e' non e' piu' libera
                If Dt.Select("tb_codpick = " & NTSCInt(grvNuovo.NTSGetCurrentDataRow()("tb_codpick"))).Length = 0 Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 128970605767031250, "La nota di prelievo è stata presa in carico da un altro operatore"))
                    cmdNuovo_Click(Me, Nothing)
                    Exit Sub
                End If
            End If


            ' The pack-after-picking choice is captured once here. It is passed to CreaUdC and
            ' also decides whether the pack combo can be changed below.
            bImpa = ckImpacchetta.Checked

            ' The steps run in a fixed order: CreaUdC, then ApriUdC filling dttCmb, then the
            ' combos, then ApriPick. ApriPick reads the selected values of cbFiltro and
            ' cbPaccoInUso, so the combos must already be loaded by then. Any step that fails
            ' returns early and leaves the new-note panel showing.
            If Not oClePick.CreaUdC(NTSCInt(grvNuovo.NTSGetCurrentDataRow()("tb_codpick")), bImpa) Then
                Exit Sub
            End If

            If Not oClePick.ApriUdC(NTSCInt(grvNuovo.NTSGetCurrentDataRow()("tb_codpick")), dttCmb) Then
                Exit Sub
            End If

            lbNote.Text = NTSCStr(grvNuovo.NTSGetCurrentDataRow()("tp_note"))

            CaricaCombo(True)
            ' When packing is done after picking, the pack in use cannot be changed, so the combo
            ' is disabled.
            If bImpa Then
                cbPaccoInUso.Enabled = False
            Else
                cbPaccoInUso.Enabled = True
            End If
            If Not oClePick.ApriPick(NTSCInt(grvNuovo.NTSGetCurrentDataRow()("tb_codpick")), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then
                Exit Sub
            End If

            'Ri-coloro lo sfondo dei pali
            Colora()

            ' The warehouse of the chosen note is kept both on the form and on oClePick.
            lMaga = NTSCInt(grvNuovo.NTSGetCurrentDataRow()("tm_magaz"))
            oClePick.lMaga = lMaga

            ' AcceptChanges marks the loaded rows as unchanged, so the only pending change left
            ' for SalvaTest is the tp_flchiusa update made below.
            dsPick.AcceptChanges()
            dcPick.DataSource = dsPick.Tables("MOVPIC")
            grPick.DataSource = dcPick
            If ckBestFit.Checked Then grvPick.BestFitColumns()

            ' Every header row of the pick is marked "S" and saved before the pick panel is shown.
            ' If SalvaTest fails, the panel is not switched.
            For i = 0 To dsPick.Tables("TESTPIC").Rows.Count - 1
                dsPick.Tables("TESTPIC").Rows(i)("tp_flchiusa") = "S"
            Next

            If Not oClePick.SalvaTest() Then Exit Sub

            PannelloVisibile("pick")
            ' The pick grid starts with its first row focused.
            grvPick.FocusedRowHandle = 0
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the label toggles the checkbox, and CheckedChanged then updates bImpa.
    ''' </summary>
    Public Overridable Sub lbDopoPicking_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ckImpacchetta.Checked = Not ckImpacchetta.Checked
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckImpacchetta_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckImpacchetta.CheckedChanged
        Try
            ' This keeps bImpa matched to the checkbox between confirmations.
            bImpa = ckImpacchetta.Checked
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdSuNuovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSuNuovo.Click
        Try
            ' The selection in the new-note grid moves up by one row.
            grvNuovo.MovePrev()
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
End Class
