Imports System.IO

''' <summary>Packages: the two package views, move, create, split, delete, describe, print.</summary>
Public Class PacchiTests
    ''' <summary>Picking 1 taken with all its rows checked into its first package (100), and the packages panel open.</summary>
    Private Shared Function ApriPacchi() As FRMRMPICK
        ' Every row of picking 1 is put in package 100 with its checked quantity equal to its
        ' quantity. This happens before the picking is taken, so the form loads that state.
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_pacco = '100', mp_quantriscr = mp_quant WHERE mp_idpick = 1")
        PrendiPicking(frm, 1)
        frm.cmdInfoPacco.PerformClick()
        Return frm
    End Function

    ''' <summary>
    ''' The codes are sorted as text, so "100" comes before "101".
    ''' </summary>
    Private Shared Function Pacchi(ByVal frm As FRMRMPICK) As String()
        Return Query(frm, "SELECT pp_codpacco FROM PACPICK WHERE pp_idpick = 1 ORDER BY pp_codpacco").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
    End Function

    ''' <summary>The rows each print job of the report wrote, as column -> value.</summary>
    Private Shared Function Lavori(ByVal frm As FRMRMPICK, ByVal strReport As String) As List(Of List(Of Dictionary(Of String, String)))
        ' Parses the print file into jobs separated by "=== ". Each job has a report line, a
        ' "rows: N" line, a tab-separated header and N tab-separated value lines. For example,
        ' "rows: 2" followed by a header of tt_pacco and tt_quant gives two dictionaries keyed by
        ' those names.
        Dim lista As New List(Of List(Of Dictionary(Of String, String)))
        Dim strFile As String = Path.Combine(AppDi(frm).StampeDir, strReport & ".txt")
        ' No file means nothing was printed, so an empty list is returned.
        If Not File.Exists(strFile) Then Return lista
        For Each strLavoro As String In File.ReadAllText(strFile).Split({"=== "}, StringSplitOptions.RemoveEmptyEntries)
            ' CR is removed so that CRLF and LF files split the same way.
            Dim righe() As String = strLavoro.Replace(vbCr, "").Split(CChar(vbLf))
            Assert.Contains("report: " & strReport & ".RPT", righe)
            Dim i As Integer = Array.FindIndex(righe, Function(r) r.StartsWith("rows: "))
            Dim campi() As String = righe(i + 1).Split(CChar(vbTab))
            Dim lavoro As New List(Of Dictionary(Of String, String))
            ' Substring(6) skips the six characters of "rows: ", leaving the count.
            For n As Integer = 1 To CInt(righe(i).Substring(6))
                Dim valori() As String = righe(i + 1 + n).Split(CChar(vbTab))
                ' Header and values are paired by position, so each value line needs at least as
                ' many fields as the header.
                lavoro.Add(Enumerable.Range(0, campi.Length).ToDictionary(Function(k) campi(k), Function(k) valori(k)))
            Next
            lista.Add(lavoro)
        Next
        Return lista
    End Function

    ''' <summary>
    ''' In the move view the down arrow acts on whichever grid was focused last.
    ''' </summary>
    <Fact>
    Public Sub IPacchiMostranoLeRigheEFrecceSullUltimaGriglia()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            Assert.True(frm.pnPacco.Visible)
            Assert.Equal({"A001", "A002", "A004", "A005"}, Colonna(frm.grvPacco1, "xx_p1codart"))
            ' The first left row gives description, quantity formatted without decimals, colour
            ' and picking id.
            Assert.Equal({"Vite M6 inox", "10", "V", "1"}, {Colonna(frm.grvPacco1, "xx_p1descr")(0), CDec(Colonna(frm.grvPacco1, "xx_p1quant")(0)).ToString("0"),
                                                         Colonna(frm.grvPacco1, "xx_p1colore")(0), Colonna(frm.grvPacco1, "mp_idpick")(0)})
            Assert.Equal("L2026A", Colonna(frm.grvPacco1, "xx_p1lotto")(1))
            ' Both combos start on package 100, so the right grid repeats the left one, and it
            ' stays disabled with a single package.
            Assert.Equal(Colonna(frm.grvPacco1, "xx_p1codart"), Colonna(frm.grvPacco2, "xx_p2codart"))
            Assert.False(frm.grPacco2.Enabled)

            ' The move view replaces the package menu.
            frm.cmdMoviPac.PerformClick()
            Assert.True(frm.pnMoviPacco.Visible)
            Assert.False(frm.pnMenuPacco.Visible)
            frm.grvPacco1.FocusedRowHandle = 0
            ' No right grid has been focused yet, so the step moves the left grid from 0 to 1.
            frm.cmdGiuPacco.PerformClick()
            Assert.Equal(1, frm.grvPacco1.FocusedRowHandle)
            ' GotFocus then LostFocus marks the right grid as last used. Its label keeps
            ' LightGoldenrodYellow after losing focus, and the next step moves only the right
            ' grid.
            frm.grvPacco2_GotFocus(frm.grvPacco2, EventArgs.Empty)
            frm.grvPacco2_LostFocus(frm.grvPacco2, EventArgs.Empty)
            Assert.Equal(Drawing.Color.LightGoldenrodYellow, frm.lbPacco2.BackColor)
            frm.grvPacco2.FocusedRowHandle = 0
            frm.cmdGiuPacco.PerformClick()
            Assert.Equal({1, 1}, {frm.grvPacco1.FocusedRowHandle, frm.grvPacco2.FocusedRowHandle})
            frm.cmdIndMovPac.PerformClick()
            Assert.True(frm.pnMenuPacco.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Creating 101 puts 100 on the left and 101 on the right, adds 101 to all three combos and
    ''' enables the empty right grid.
    ''' </summary>
    <Fact>
    Public Sub UnPaccoNuovoCompareInTutteLeComboEVieneScelto()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            frm.cmdCreaPacco.PerformClick()
            Assert.Equal({"100", "101"}, Pacchi(frm))
            Assert.Equal({"100", "101"}, {CStr(frm.cbPacco1.SelectedValue), CStr(frm.cbPacco2.SelectedValue)})
            Assert.Equal({2, 2, 2}, {frm.cbPacco1.Items.Count, frm.cbPaccoInUso.Items.Count, frm.cbSoloPacco.Items.Count})
            Assert.True(frm.grPacco2.Enabled)
            Assert.Equal(0, frm.grvPacco2.RowCount)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SpostaPortaLaRigaNellAltroPaccoEIndietro()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            frm.cmdCreaPacco.PerformClick()
            FocalizzaRiga(frm.grvPacco1, "xx_p1codart", "A002")
            ' Moving down puts the focused left row in the right package and updates mp_pacco;
            ' moving up brings it back to 100.
            frm.cmdSpostaGiu.PerformClick()
            Assert.Equal({"A001", "A004", "A005"}, Colonna(frm.grvPacco1, "xx_p1codart"))
            Assert.Equal({"A002"}, Colonna(frm.grvPacco2, "xx_p2codart"))
            Assert.Equal("101", Valore(frm, "SELECT mp_pacco FROM MOVPIC WHERE mp_idpick = 1 AND mp_codart = 'A002'"))
            frm.cmdSpostaSu.PerformClick()
            Assert.Equal(0, frm.grvPacco2.RowCount)
            Assert.Equal("100", Valore(frm, "SELECT mp_pacco FROM MOVPIC WHERE mp_idpick = 1 AND mp_codart = 'A002'"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A split is refused unless the quantity asked is below the row's checked quantity.
    ''' </summary>
    <Fact>
    Public Sub SpezzaDivideLaRigaNelPaccoSoloSottoLaSuaQuantita()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            'in un'altra lingua il nome della colonna della quantita' resta quello
            AppDi(frm).Traduzioni("quant") = "qty"
            FocalizzaRiga(frm.grvPacco1, "xx_p1codart", "A001")
            ' 10 equals the checked 10, so the split is refused with a message.
            AppDi(frm).Risposte.Enqueue("10")
            frm.cmdSpezzaPac.PerformClick()
            Assert.Contains("La quantità specificata è superiore o uguale a quella attualmente riscontrata", AppDi(frm).Messaggi)
            ' 4 splits 10 into rows of 6 and 4, both in package 100 with rigapick 1, with checked
            ' quantity equal to quantity.
            AppDi(frm).Risposte.Enqueue("4")
            frm.cmdSpezzaPac.PerformClick()
            Dim dtt As DataTable = Query(frm, "SELECT mp_quant, mp_quantriscr, mp_pacco, mp_rigapick FROM MOVPIC WHERE mp_idpick = 1 AND mp_codart = 'A001' ORDER BY mp_riga")
            ' Each row joins quantity, checked, package and rigapick with "|", ordered by mp_riga,
            ' so the original row comes first.
            Assert.Equal({"6|6|100|1", "4|4|100|1"}, dtt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
            Assert.Equal(2, Colonna(frm.grvPacco1, "xx_p1codart").Where(Function(s) s = "A001").Count)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SpezzaConRiscontroParzialeEGrigliaDestraSpenta()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            'the new row takes what fits of the checked quantity; with both combos on the same package the left grid splits and shows it
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_quantriscr = 7 WHERE mp_idpick = 1 AND mp_codart = 'A001'")
            ' The combo handler reloads the left grid after the direct SQL change.
            frm.cbPacco1_SelectedValueChanged(frm.cbPacco1, EventArgs.Empty)
            frm.grvPacco2_LostFocus(frm.grvPacco2, EventArgs.Empty)
            FocalizzaRiga(frm.grvPacco1, "xx_p1codart", "A001")
            AppDi(frm).Risposte.Enqueue("4")
            frm.cmdSpezzaPac.PerformClick()
            Dim dtt As DataTable = Query(frm, "SELECT mp_quant, mp_quantriscr FROM MOVPIC WHERE mp_idpick = 1 AND mp_codart = 'A001' ORDER BY mp_riga")
            ' With 7 of 10 checked, the new row of 4 takes all 4, and the original keeps 6 with 7
            ' - 4 = 3 checked.
            Assert.Equal({"6|3", "4|4"}, dtt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
            ' The four article rows plus the new one give 5.
            Assert.Equal(5, frm.grvPacco1.RowCount)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CancellaPaccoSpostaLeRigheNellAltroMaiNelloStesso()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            frm.cmdCreaPacco.PerformClick()
            frm.cbPacco2.SelectedValue = "100"
            ' With both combos on 100 the deletion is refused with a message, and both packages
            ' remain.
            AppDi(frm).Risposte.Enqueue("S")
            frm.cmdCancPac.PerformClick()
            Assert.Contains("non devono coincidere", String.Join("|", AppDi(frm).Messaggi))
            Assert.Equal({"100", "101"}, Pacchi(frm))

            'the new package (label "..101") holds two rows and is deleted into 100
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_pacco = '101' WHERE mp_idpick = 1 AND mp_codart IN ('A002', 'A004')")
            frm.cbPacco1.SelectedValue = "101"
            Assert.Equal({"A002", "A004"}, Colonna(frm.grvPacco1, "xx_p1codart"))
            ' Clearing the queue leaves only this confirmation to be read.
            AppDi(frm).Risposte.Clear()
            AppDi(frm).Risposte.Enqueue("S")
            frm.cmdCancPac.PerformClick()
            Assert.Equal({"100"}, Pacchi(frm))
            ' COUNT(*) comes back as Long, hence 0L: every row of picking 1 is now in 100.
            Assert.Equal(0L, Valore(frm, "SELECT COUNT(*) FROM MOVPIC WHERE mp_idpick = 1 AND mp_pacco <> '100'"))
            Assert.Equal(1, frm.cbPacco1.Items.Count)
            ' Rows of the deleted 101 now show under 100 in the right grid.
            Assert.Equal({"A001", "A002", "A004", "A005"}, Colonna(frm.grvPacco2, "xx_p2codart"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DescrizioneENumeroDelPaccoSiSalvanoESiRileggono()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            frm.cmdCreaPacco.PerformClick()
            frm.cmdOpz.PerformClick()
            Assert.True(frm.pnOpz.Visible)
            frm.cbSoloPacco.SelectedValue = "100"
            ' Each Validated handler saves its field into PACPICK for the package chosen in
            ' cbSoloPacco.
            frm.cbInfoPacco.Text = "Pallet A" : frm.cbInfoPacco_Validated(frm.cbInfoPacco, EventArgs.Empty)
            frm.edNumPacco.Text = "3" : frm.edNumPacco_Validated(frm.edNumPacco, EventArgs.Empty)
            Dim dtr As DataRow = Query(frm, "SELECT pp_despall, pp_codcvuo FROM PACPICK WHERE pp_codpacco = '100'").Rows(0)
            Assert.Equal({"Pallet A", "3"}, {dtr!pp_despall.ToString, dtr!pp_codcvuo.ToString})
            ' The package combos show the code and the description joined by a space.
            Assert.Equal("100 Pallet A", CStr(frm.cbPacco1.SelectedItem))

            frm.cbSoloPacco.SelectedValue = "101"
            ' Package 101 has no saved data, so it shows an empty description and 0; going back to
            ' 100 rereads the saved values.
            Assert.Equal({"", "0"}, {CStr(frm.cbInfoPacco.EditValue), frm.edNumPacco.Text})
            frm.cbSoloPacco.SelectedValue = "100"
            Assert.Equal({"Pallet A", "3"}, {CStr(frm.cbInfoPacco.EditValue), frm.edNumPacco.Text})
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LeStampeScrivonoIlPaccoSceltoOTuttiIPacchi()
        Dim frm As FRMRMPICK = ApriPacchi()
        Try
            frm.cmdCreaPacco.PerformClick()
            'A004 in the new package; A005 is in package 100 but not checked: no packing list row
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_pacco = '101' WHERE mp_idpick = 1 AND mp_codart = 'A004'")
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_quantriscr = 0 WHERE mp_idpick = 1 AND mp_codart = 'A005'")
            AppDi(frm).EseguiSQL("UPDATE PACPICK SET pp_despall = 'Scatola', pp_codcvuo = 2 WHERE pp_codpacco = '101'")
            frm.cmdOpz.PerformClick()
            ' With ckTuttiPacchi off, only the package in cbSoloPacco prints; with it on, all
            ' packages print. Each click appends one job to its report file, so each report holds
            ' two jobs in click order.
            frm.ckTuttiPacchi.Checked = False
            frm.cbSoloPacco.SelectedValue = "101"
            frm.cmdSovraccolli.PerformClick()
            frm.cmdPack.PerformClick()
            frm.ckTuttiPacchi.Checked = True
            frm.cmdSovraccolli.PerformClick()
            frm.cmdPack.PerformClick()

            Dim etichette = Lavori(frm, "BSVESTCO")
            Assert.Equal(2, etichette.Count)
            ' The single-package label job has one row for 101 with description Scatola, number 2,
            ' quantity 2 and tt_conto 1001.
            Assert.Equal({"101|Scatola|2|2|1001"}, etichette(0).Select(Function(r) String.Join("|", r("tt_pacco"), r("tt_despall"), r("tt_numpacco"), r("tt_quant"), r("tt_conto"))))
            Assert.Equal({"100|13", "101|2"}, etichette(1).Select(Function(r) r("tt_pacco") & "|" & r("tt_quant")))
            Dim packing = Lavori(frm, "BSPKSTET")
            Assert.Equal(2, packing.Count)
            Assert.Equal({"101|A004|M|2"}, packing(0).Select(Function(r) String.Join("|", r("tt_pacco"), r("tt_codart"), r("tt_tctaglia"), r("tt_quant"))))
            ' The all-packages packing list has no row for the unchecked A005 and keeps A002's
            ' lot.
            Assert.Equal({"100|A001|", "100|A002|L2026A", "101|A004|"}, packing(1).Select(Function(r) String.Join("|", r("tt_pacco"), r("tt_codart"), r("tt_lotto"))))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IlPaccoFittizioNonSiStampa()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            ' Every row of picking 2 goes in package -2 and is fully checked.
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_pacco = '-2', mp_quantriscr = mp_quant WHERE mp_idpick = 2")
            PrendiPicking(frm, 2, True)
            ' The options handler is called directly, skipping the button.
            frm.cmdOpz_Click(frm.cmdOpz, EventArgs.Empty)
            frm.ckTuttiPacchi.Checked = False
            frm.cbSoloPacco.SelectedValue = "-2"
            frm.cmdPack.PerformClick()
            ' Printing only -2 writes no file and shows the message, so Lavori returns an empty
            ' list.
            Assert.Contains("Nessun pacco da stampare", AppDi(frm).Messaggi)
            Assert.Empty(Lavori(frm, "BSPKSTET"))
            frm.ckTuttiPacchi.Checked = True
            frm.cmdSovraccolli.PerformClick()
            ' The all-packages labels still write one row, 100 with quantity 0, and none for -2.
            Assert.Equal({"100|0"}, Lavori(frm, "BSVESTCO")(0).Select(Function(r) r("tt_pacco") & "|" & r("tt_quant")))
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
