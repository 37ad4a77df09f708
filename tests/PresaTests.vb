''' <summary>Taking a picking: New, Open, the operators, the filters and pack-after-picking.</summary>
Public Class PresaTests
    ''' <summary>
    ''' Picking 1 lists A001, A002, A004 and A005, and the grid values are sorted because the test
    ''' does not rely on grid order. The DISTINCT query returns one row only if every TESTPIC row of
    ''' the picking was given the same state, operator and tp_flchiusa.
    ''' </summary>
    <Fact>
    Public Sub NuovoPrendeIlPickingERegistraChiLoHaPreso()
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), "mario")
        Try
            PrendiPicking(frm, 1)
            Assert.True(frm.pnPick.Visible)
            Assert.Equal({"A001", "A002", "A004", "A005"}, Colonna(frm.grvPick, "mp_codart").OrderBy(Function(s) s))
            Dim dtt As DataTable = Query(frm, "SELECT DISTINCT tp_stato, tp_opnomest, tp_flchiusa FROM TESTPIC WHERE tp_idpick = 1")
            Assert.Equal(1, dtt.Rows.Count)
            Assert.Equal("P", dtt.Rows(0)!tp_stato)
            Assert.Equal("mario", dtt.Rows(0)!tp_opnomest)
            Assert.Equal("S", dtt.Rows(0)!tp_flchiusa)
            ' backcolor_row holds an ARGB integer, so the expected colour is converted with ToArgb
            ' before the compare.
            Assert.Equal(Drawing.Color.Linen.ToArgb, frm.grvPick.GetDataRow(0)!backcolor_row)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The first form is disposed before luigi's form opens on the same database, so luigi's lists
    ''' can reflect mario's take only through the database.
    ''' </summary>
    <Fact>
    Public Sub UnAltroOperatoreLoVedeSoloInApriConTutti()
        Dim strDb As String = NuovoDb()
        Dim frm As FRMRMPICK = Avvia(strDb, "mario")
        PrendiPicking(frm, 1)
        frm.Dispose()
        frm = Avvia(strDb, "luigi")
        Try
            frm.cmdNuovo.PerformClick()
            ' Once taken, the picking no longer appears in anyone's New list.
            Assert.DoesNotContain("1", Colonna(frm.grvNuovo, "tb_codpick"))
            frm.cmdAnnullaNuovo.PerformClick()
            frm.cmdApri.PerformClick()
            ' By default, Open lists only the current operator's pickings, so luigi sees none.
            Assert.Equal(0, frm.grvApri.RowCount)
            ' Checking ckTuttiOperat refilters the list without another click, and mario's picking
            ' then appears with his name.
            frm.ckTuttiOperat.Checked = True
            Assert.Equal({"1"}, Colonna(frm.grvApri, "xx_codpick"))
            Assert.Equal({"mario"}, Colonna(frm.grvApri, "tp_opnomest"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' mario's New list is loaded before luigi takes picking 1 in a second form, so the row is
    ''' still on screen when mario confirms it.
    ''' </summary>
    <Fact>
    Public Sub UnPickingPresoDopoLaListaDaIlMessaggioEUnaListaNuova()
        Dim strDb As String = NuovoDb()
        Dim frm As FRMRMPICK = Avvia(strDb, "mario")
        Dim frmAltro As FRMRMPICK = Avvia(strDb, "luigi")
        Try
            frm.cmdNuovo.PerformClick()
            PrendiPicking(frmAltro, 1)
            FocalizzaRiga(frm.grvNuovo, "tb_codpick", 1)
            ' On confirm, the picking is found already taken. mario stays on the New panel with
            ' the message, the list is reloaded without picking 1, and luigi remains the owner in
            ' TESTPIC.
            frm.cmdConfermaNuovo.PerformClick()
            Assert.Contains("La nota di prelievo è stata presa in carico da un altro operatore", AppDi(frm).Messaggi)
            Assert.True(frm.pnNuovo.Visible)
            Assert.DoesNotContain("1", Colonna(frm.grvNuovo, "tb_codpick"))
            Assert.Equal("luigi", Valore(frm, "SELECT tp_opnomest FROM TESTPIC WHERE tp_idpick = 1"))
        Finally
            frm.Dispose()
            frmAltro.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Both pickings are taken by mario in separate sessions, so a fresh form sees them only
    ''' through the database.
    ''' </summary>
    <Fact>
    Public Sub ApriRiapreIlPickingConLeSueRighe()
        Dim strDb As String = NuovoDb()
        Dim frm As FRMRMPICK = Avvia(strDb)
        PrendiPicking(frm, 2)
        frm.Dispose()
        frm = Avvia(strDb)
        PrendiPicking(frm, 1)
        frm.Dispose()
        frm = Avvia(strDb)
        Dim frmAltro As FRMRMPICK = Avvia(strDb, "luigi")
        Try
            ' frm's Open list is loaded now, while picking 1 is still mario's. Everything luigi
            ' does afterwards leaves that list stale.
            frm.cmdApri.PerformClick()
            'luigi apre il picking 1 dagli altri operatori, lo cancella e lo riprende come nuovo: non e' piu' di mario
            frmAltro.cmdApri.PerformClick()
            frmAltro.ckTuttiOperat.Checked = True
            FocalizzaRiga(frmAltro.grvApri, "xx_codpick", 1)
            frmAltro.cmdConfermaApri.PerformClick()
            frmAltro.cmdOpzioni.PerformClick()
            ' The queued "S" answers the confirmation that cmdCancella asks.
            AppDi(frmAltro).Risposte.Enqueue("S")
            frmAltro.cmdCancella.PerformClick()
            PrendiPicking(frmAltro, 1)
            FocalizzaRiga(frm.grvApri, "xx_codpick", 1)
            ' Confirming the stale row gives the taken-by-another message and reloads the list, so
            ' only picking 2 is left.
            frm.cmdConfermaApri.PerformClick()
            Assert.Contains("La nota di prelievo è stata presa in carico da un altro operatore", AppDi(frm).Messaggi)
            Assert.True(frm.pnApri.Visible)
            Assert.Equal({"2"}, Colonna(frm.grvApri, "xx_codpick"))
            FocalizzaRiga(frm.grvApri, "xx_codpick", 2)
            frm.cmdConfermaApri.PerformClick()
            Assert.True(frm.pnPick.Visible)
            Assert.Equal({"A001", "A003"}, Colonna(frm.grvPick, "mp_codart").OrderBy(Function(s) s))
            ' A picking reopened this way keeps the in-use package selectable, unlike
            ' pack-after-picking.
            Assert.True(frm.cbPaccoInUso.Enabled)
            frm.grvPick.FocusedRowHandle = 0
            frm.cmdMov.PerformClick()
            ' With focus on row 0, cmdMov followed by cmdGiuPick moves the focus down one row.
            frm.cmdGiuPick.PerformClick()
            Assert.Equal(1, frm.grvPick.FocusedRowHandle)
        Finally
            frm.Dispose()
            frmAltro.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OgniFiltroMostraLeRigheCheNomina()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            ' Checked quantities are set before taking the picking: A001 has 10, A002 has 1, and
            ' the rest have 0.
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_quantriscr = CASE mp_codart WHEN 'A001' THEN 10 WHEN 'A002' THEN 1 ELSE 0 END WHERE mp_idpick = 1")
            PrendiPicking(frm, 1)
            ' With those quantities, S holds only A001, M holds the two rows with a nonzero
            ' checked quantity, R holds the two rows at zero, and N holds everything except A001.
            Dim attese As New Dictionary(Of String, String()) From {
                {"T", {"A001", "A002", "A004", "A005"}}, {"N", {"A002", "A004", "A005"}}, {"S", {"A001"}},
                {"R", {"A004", "A005"}}, {"M", {"A001", "A002"}}}
            For Each filtro As KeyValuePair(Of String, String()) In attese
                ' Setting SelectedValue alone must refilter the grid, because no button is
                ' pressed.
                frm.cbFiltro.SelectedValue = filtro.Key
                Assert.Equal(filtro.Value, Colonna(frm.grvPick, "mp_codart").OrderBy(Function(s) s))
            Next
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ImpacchettaDopoCreaIlPaccoNegativoEBloccaIlPaccoInUso()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            ' The third argument to PrendiPicking takes the picking in pack-after-picking mode.
            PrendiPicking(frm, 2, True)
            ' Two packages exist for picking 2 afterwards, -2 and 100. The in-use combo is fixed
            ' on -2 and disabled.
            Assert.Equal({"-2", "100"}, Query(frm, "SELECT pp_codpacco FROM PACPICK WHERE pp_idpick = 2 ORDER BY pp_codpacco").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
            Assert.False(frm.cbPaccoInUso.Enabled)
            Assert.Equal("-2", CStr(frm.cbPaccoInUso.SelectedValue))
            Assert.True(frm.pnPick.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
