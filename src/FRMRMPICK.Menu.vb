' Handles the button and checkbox events of the form's picking screens. Arrow buttons move the
' focused row or column of the grvNuovo, grvApri and grvPick grids, other buttons switch panels
' through PannelloVisibile or StrumentoAttivo, and the info buttons fill grInfo with one of three
' lookups for the focused pick row. Opening a pick list runs in a fixed order: ListaApri rechecks
' availability, ApriUdC fills dttCmb, CaricaCombo runs, then ApriPick fills dsPick, whose MOVPIC
' table is bound to grPick. Form-level state such as bImpa, lMaga and strTipoInfo is written here
' for other parts of the class. Every handler passes any exception to CLN__STD.GestError and exits
' without rethrowing.
Imports SytaVan.CLE__LOG
Imports SytaVan.CLN__STD
Imports System.Data.SqlClient
Imports System.Math
Imports SytaVan.CLDB__STD
Imports SytaVan.CLE__CLDP
Imports SytaVan.VIS_FiltroMasterDett
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing
Imports DevExpress.XtraTabControl
Imports DevExpress.XtraVerticalGrid

Imports System.Data.DataTableExtensions


Partial Public Class FRMRMPICK

	Inherits FRM__CHIL

#Region "Variabili"

#End Region

#Region "Controlli"
	''' <summary>
	''' Grid column for mp_codalflot; because it is declared WithEvents, its events can be handled
	''' with Handles clauses elsewhere in the class.
	''' </summary>
	Public WithEvents mp_codalflot As NTSGridColumn
#End Region

#Region "Inizio"
#End Region

#Region "Eventi per Apri"

#Region "Nuovo"

#Region "Movimenti"
	''' <summary>
	''' Moves focus to the next row of grvNuovo. Like the other arrow handlers here, a failure is
	''' logged through GestError and the click has no further effect.
	''' </summary>
	Public Overridable Sub cmdGiuNuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiuNuovo.Click
		Try
			grvNuovo.MoveNext()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Shifts the focused cell of grvNuovo one column to the left; the matching handler below
	''' shifts it one column to the right.
	''' </summary>
	Public Overridable Sub cmdSxNuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSxNuovo.Click
		Try
			grvNuovo.NTSMovePreviousColunn()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdDxNuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDxNuovo.Click
		Try
			grvNuovo.NTSMoveNextColunn()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

#End Region

#Region "Apri"

#Region "Comandi Strumento"
	''' <summary>
	''' Cancels opening and returns to the start panel ("iniz") without loading anything.
	''' </summary>
	Public Overridable Sub cmdAnnullaApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnullaApri.Click
		Try
			PannelloVisibile("iniz")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Opens the pick list focused in grvApri. The steps must stay in this order: the availability
	''' recheck comes before any loading, ApriUdC fills dttCmb before CaricaCombo runs, and
	''' CaricaCombo runs before ApriPick, which receives the SelectedValue of cbFiltro and
	''' cbPaccoInUso. If any step returns False, the method stops and the panel stays as it was.
	''' </summary>
	Public Overridable Sub cmdConfermaApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConfermaApri.Click
		Dim dtt As DataTable
		Dim i As Integer = 0
		Dim strRes As String

		dtt = New DataTable
		Try
			' An empty list has nothing to open, so the message is shown and nothing is queried.
			If grvApri.RowCount = 0 Then
				oApp.MsgBoxErr(oApp.Tr(Me, 128825400708823370, "Note di prelievo non presenti"))
				Exit Sub
			End If

			' A False return ends the method here with no message of its own.
			If Not oClePick.ListaApri(Me.ckTuttiOperat.Checked, dtt) Then
				Exit Sub
			End If

			' ListaApri reads the same operators' lists the grid shows. If the chosen pick list is
			' gone, another operator has taken it, and the list is reloaded instead of opening it.
			If dtt.Select("xx_codpick = " & CLN__STD.NTSCInt(grvApri.NTSGetCurrentDataRow("xx_codpick"))).Length = 0 Then
				oApp.MsgBoxInfo(oApp.Tr(Me, 128970602893593750, "La nota di prelievo è stata presa in carico da un altro operatore"))
				' cmdApri_Click is called with Nothing as the event args to reload the list, and
				' the open is abandoned.
				cmdApri_Click(Me, Nothing)
				Exit Sub
			End If

			' ApriUdC fills dttCmb, the form-level table that is scanned below to set bImpa.
			If Not oClePick.ApriUdC(CLN__STD.NTSCInt(grvApri.NTSGetCurrentDataRow("xx_codpick")), dttCmb) Then
				Exit Sub
			End If

			Me.lbNote.Text = CLN__STD.NTSCStr(grvApri.NTSGetCurrentDataRow("xx_note"))
			' bImpa is reset before the scan so that a value from a previously opened list does
			' not carry over. For example, cods 3, 5, -1 give True, while 3, 5 give False.
			bImpa = False
			For i = 0 To dttCmb.Rows.Count - 1
				If CLN__STD.NTSCInt(dttCmb.Rows(i)("cod")) < 0 Then
					bImpa = True
				End If
			Next
			' The handler is detached while CaricaCombo repopulates the combo, so
			' cbPaccoInUso_SelectedValueChanged does not fire for the selections made during
			' loading. It is reattached right after.
			RemoveHandler cbPaccoInUso.SelectedValueChanged, AddressOf cbPaccoInUso_SelectedValueChanged
			CaricaCombo(True)
			AddHandler cbPaccoInUso.SelectedValueChanged, AddressOf cbPaccoInUso_SelectedValueChanged

			' When any negative cod is present, the in-use combo is locked to whatever value
			' CaricaCombo left selected.
			If bImpa Then
				cbPaccoInUso.Enabled = False
			Else
				cbPaccoInUso.Enabled = True
			End If

			' ApriPick loads the rows of the chosen list into dsPick, filtered by the two combo
			' values that were just set.
			If Not oClePick.ApriPick(CLN__STD.NTSCInt(grvApri.NTSGetCurrentDataRow("xx_codpick")), cbFiltro.SelectedValue, cbPaccoInUso.SelectedValue, dsPick) Then
				Exit Sub
			End If

			' Colora runs once dsPick holds the new rows.
			Colora()

			' The list's xx_magaz value is stored both on the form and in oClePick, so later calls
			' made through oClePick use the same value.
			lMaga = CLN__STD.NTSCInt(grvApri.NTSGetCurrentDataRow("xx_magaz"))
			oClePick.lMaga = lMaga

			dcPick.DataSource = dsPick.Tables("MOVPIC")
			grPick.DataSource = dcPick

			' AcceptChanges marks the freshly loaded rows as unchanged, so that only later edits
			' show up as pending changes in dsPick.
			dsPick.AcceptChanges()
			If Me.ckBestFit.Checked Then
				grvPick.BestFitColumns()
			End If


			PannelloVisibile("pick")

			' Focus is set after the panel switch; row handle 0 is the first data row of the grid.
			grvPick.FocusedRowHandle = 0



		Catch ex As Exception
			strRes = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub

		End Try
	End Sub
#End Region

#Region "Movimenti"
	''' <summary>
	''' These up, down, left and right buttons act on grvApri the same way the Nuovo buttons act on
	''' grvNuovo.
	''' </summary>
	Public Overridable Sub cmdSuApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSuApri.Click
		Try
			grvApri.MovePrev()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdGiuApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiuApri.Click
		Try
			grvApri.MoveNext()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdSxApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSxApri.Click
		Try
			grvApri.NTSMovePreviousColunn()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdDxApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDxApri.Click
		Try
			grvApri.NTSMoveNextColunn()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

#Region "Filtri"
	''' <summary>
	''' Reloads the open-list grid whenever the all-operators box changes. Each time, a new
	''' BindingSource over a fresh table replaces the grid's source, so no rows from the previous
	''' load remain.
	''' </summary>
	Public Overridable Sub ckTuttiOperat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckTuttiOperat.CheckedChanged
		Dim dtt As New DataTable
		Dim strRes As String
		Dim bsApri As New BindingSource

		Try
			If Not oClePick.ListaApri(Me.ckTuttiOperat.Checked, dtt) Then
				Exit Sub
			End If

			bsApri.DataSource = dtt
			Me.grApri.DataSource = bsApri
			If Me.ckBestFit.Checked Then
				grvApri.BestFitColumns()
			End If

		Catch ex As Exception
			strRes = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Toggling the checkbox raises CheckedChanged, so clicking the label also reloads the list.
	''' This method has no Handles clause, so it runs only where it is attached with AddHandler.
	''' </summary>
	Public Overridable Sub lbTuttioperat_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Try
			ckTuttiOperat.Checked = Not ckTuttiOperat.Checked

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

#End Region

#End Region

#Region "Pick"

#Region "Scorrimenti"

	''' <summary>
	''' Loads the contents of the packages selected in cbPacco1 and cbPacco2 into two local tables,
	''' then shows the "pacc" panel. The first argument of CaricaPacco tells the two packages apart.
	''' </summary>
	Public Overridable Sub cmdInfoPacco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfoPacco.Click
		Dim dttPac1 As DataTable
		Dim dttPac2 As DataTable

		dttPac1 = New DataTable
		dttPac2 = New DataTable

		Try
			CaricaPacco(1, cbPacco1.SelectedValue, dttPac1)
			CaricaPacco(2, cbPacco2.SelectedValue, dttPac2)

			dttPac1.AcceptChanges()
			dttPac2.AcceptChanges()
			PannelloVisibile("pacc")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

#Region "Strumenti"

#Region "Apri Strumenti"
	''' <summary>
	''' Each of these three handlers brings its panel to the front and then records the active tool
	''' through StrumentoAttivo, using the keys "mov", "strum" and "info".
	''' </summary>
	Public Overridable Sub cmdMov_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMov.Click
		Try
			pnMov.BringToFront()
			StrumentoAttivo("mov")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdStrum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStrum.Click
		Try
			pnStrum.BringToFront()
			StrumentoAttivo("strum")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
		Try
			pnInfo.BringToFront()
			StrumentoAttivo("info")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Options open as a full panel through PannelloVisibile rather than as a tool through
	''' StrumentoAttivo.
	''' </summary>
	Public Overridable Sub cmdOpzioni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpzioni.Click
		Try
			PannelloVisibile("opzi")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

	''' <summary>
	''' These buttons move rows and columns in grvPick the same way the other arrow handlers do in
	''' their grids.
	''' </summary>
	Public Overridable Sub cmdSuPick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSuPick.Click
		Try
			grvPick.MovePrev()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdGiuPick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiuPick.Click
		Try
			grvPick.MoveNext()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdSxPick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSxPick.Click
		Try
			grvPick.NTSMovePreviousColunn()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdDxPick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDxPick.Click
		Try
			grvPick.NTSMoveNextColunn()

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

#Region "Info"

#Region "Scorrimenti"
	''' <summary>
	''' The back buttons on the info, tools and movement panels all return to the "menu" tool, while
	''' cmdIndQta returns to "strum".
	''' </summary>
	Public Overridable Sub cmdIndinfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIndinfo.Click
		Try
			StrumentoAttivo("menu")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdIndstr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIndstr.Click
		Try
			StrumentoAttivo("menu")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdIndmov_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIndmov.Click
		Try
			StrumentoAttivo("menu")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	Public Overridable Sub cmdIndQta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIndQta.Click
		Try
			StrumentoAttivo("strum")

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Leaves the filter panel by hiding and disabling pnFiltro and showing pnStrum directly,
	''' without calling StrumentoAttivo.
	''' </summary>
	Public Overridable Sub cmdIndFiltro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIndFiltro.Click
		Try
			pnStrum.Visible = True
			pnStrum.Enabled = True
			pnFiltro.Visible = False
			pnFiltro.Enabled = False

		Catch ex As Exception
			Dim strRes As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

#Region "Tipologie"
	''' <summary>
	''' Fills grInfo with stock data for the article of the focused pick row (strTipoInfo "A"). The
	''' header shows mp_codart followed by mp_tctaglia when that is not empty, so codart ART1 with
	''' tctaglia 42 gives "ART1 42". Only the maga and quant columns are shown, and the green label
	''' marks which of the three lookups is active.
	''' </summary>
	Public Overridable Sub cmdEsistenza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEsistenza.Click
		Dim dtt As New DataTable
		Dim strRes As String
		Dim bs As New BindingSource

		Try
			If (Not grvPick Is Nothing) Then
				lbArticolo.Text = CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_codart"))

				If CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_tctaglia")) <> "" Then
					lbArticolo.Text &= " " & CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_tctaglia"))
				End If

				' TrovaEsistArt receives the whole focused row, not just the article code.
				If Not oClePick.TrovaEsistArt(grvPick.NTSGetCurrentDataRow(), dtt) Then
					Exit Sub
				End If

				xx_ubicaz.Visible = False
				xx_barcode.Visible = False
				xx_maga.Visible = True
				xx_quant.Visible = True

				bs.DataSource = dtt
				dtt.AcceptChanges()

				grInfo.DataSource = bs

				Me.lbEsistArt.BackColor = Color.Green
				Me.lbUbicArt.BackColor = Color.Transparent
				Me.lbBarcode.BackColor = Color.Transparent
				strTipoInfo = "A"
				If Me.ckBestFit.Checked Then
					grvInfo.BestFitColumns()
				End If
			End If

		Catch ex As Exception
			strRes = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Follows the same pattern for stock by location (strTipoInfo "U") and also shows the ubicaz
	''' column. The header adds the lot when mp_codalflot is non-zero, and adds mp_commeca when the
	''' article record has ar_gescomm = "S".
	''' </summary>
	Public Overridable Sub cmdEsisubic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEsisubic.Click
		Dim dtt As New DataTable
		Dim dttArti As New DataTable
		Dim strRes As String
		Dim bs As New BindingSource
		Dim strFiltro As String

		Try
			If (Not grvPick Is Nothing) Then
				lbArticolo.Text = CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_codart"))

				If CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_tctaglia")) <> "" Then
					lbArticolo.Text &= " " & CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_tctaglia"))
				End If

				If CLN__STD.NTSCInt(grvPick.NTSGetCurrentDataRow("mp_codalflot")) <> 0 Then
					lbArticolo.Text &= oApp.Tr(Me, 129192496135066614, " Lotto: ") & CLN__STD.NTSCInt(grvPick.NTSGetCurrentDataRow("mp_codalflot"))
				End If

				strFiltro = ""
				' ValCodiceDb looks up the article in ARTICO and returns its row in dttArti, with
				' strFiltro passed empty. Row 0 is read right after, so the lookup must return at
				' least one row for the header to be built.
				oMenu.ValCodiceDb(CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_codart")), DittaCorrente, "ARTICO", "S", strFiltro, dttArti)

				If CLN__STD.NTSCStr(dttArti.Rows(0)("ar_gescomm")) = "S" Then
					lbArticolo.Text &= oApp.Tr(Me, 129192496222722864, " Comm: ") & CLN__STD.NTSCInt(grvPick.NTSGetCurrentDataRow("mp_commeca"))
				End If

				' TrovaEsistUbic, like TrovaEsistArt, receives the whole focused row.
				If Not oClePick.TrovaEsistUbic(grvPick.NTSGetCurrentDataRow(), dtt) Then
					Exit Sub
				End If

				xx_barcode.Visible = False
				xx_maga.Visible = True
				xx_quant.Visible = True
				xx_ubicaz.Visible = True

				bs.DataSource = dtt
				dtt.AcceptChanges()
				grInfo.DataSource = bs

				Me.lbEsistArt.BackColor = Color.Transparent
				Me.lbUbicArt.BackColor = Color.Green
				Me.lbBarcode.BackColor = Color.Transparent
				strTipoInfo = "U"
				If Me.ckBestFit.Checked Then
					grvInfo.BestFitColumns()
				End If
			End If

		Catch ex As Exception
			strRes = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Lists the barcodes of the focused row's article (strTipoInfo "B"), showing only the barcode
	''' column.
	''' </summary>
	Public Overridable Sub cmdBarcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBarcode.Click
		Dim dtt As New DataTable
		Dim strRes As String
		Dim bs As New BindingSource

		Try
			If (Not grvPick Is Nothing) Then
				lbArticolo.Text = CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_codart"))

				If CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_tctaglia")) <> "" Then
					lbArticolo.Text &= " " & CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_tctaglia"))
				End If

				' TrovaBC is queried by article code alone, so the tctaglia value is applied
				' afterwards as a filter.
				If Not oClePick.TrovaBC(CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_codart")), dtt) Then
					Exit Sub
				End If

				xx_ubicaz.Visible = False
				xx_maga.Visible = False
				xx_quant.Visible = False
				xx_barcode.Visible = True

				bs.DataSource = dtt
				dtt.AcceptChanges()

				' When the row has a non-blank tctaglia, the binding source keeps only barcodes
				' whose bc_tagl matches it, with the value passed through CStrSQL before it goes
				' into the filter expression. A blank tctaglia leaves every barcode of the article
				' visible.
				If CLN__STD.NTSCStr(grvPick.NTSGetCurrentDataRow("mp_tctaglia")).Trim <> "" Then
					bs.Filter = "bc_tagl = " & CLN__STD.CStrSQL(grvPick.NTSGetCurrentDataRow("mp_tctaglia"))
				End If

				grInfo.DataSource = bs

				Me.lbEsistArt.BackColor = Color.Transparent
				Me.lbUbicArt.BackColor = Color.Transparent
				Me.lbBarcode.BackColor = Color.Green
				strTipoInfo = "B"
				If Me.ckBestFit.Checked Then
					grvInfo.BestFitColumns()
				End If
			End If

		Catch ex As Exception
			strRes = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
			Exit Sub
		End Try
	End Sub
#End Region

#End Region

#End Region

End Class
