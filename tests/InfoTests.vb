Imports System.IO

''' <summary>Info panel (stock, barcodes), document details (Estremi), article labels and new barcodes.</summary>
Public Class InfoTests
    ''' <summary>
    ''' Opens the info panel on A001 and checks the detail view, which has one row per warehouse and
    ''' location. It then checks the stock view, which totals by warehouse: warehouse 1 has 120 at
    ''' A-01-01 plus 30 at A-01-02, so it appears once with 150, and warehouse 2 keeps its single
    ''' 50.
    ''' </summary>
    <Fact>
    Public Sub InfoMostraEsistenzeEBarcodeDellaRiga()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            FocalizzaRiga(frm.grvPick, "mp_codart", "A001")
            ' The info menu is opened first and the detail command follows, so the grid is loaded
            ' for the row focused in grvPick.
            frm.cmdInfo.PerformClick()
            frm.cmdDetArtico.PerformClick()
            Assert.True(frm.pnInformazioni.Visible)
            ' Warehouse 2's quantity has an empty location, so the location column compares
            ' against an empty string for it.
            Assert.Equal({"1", "1", "2"}, Colonna(frm.grvInfo, "xx_maga"))
            Assert.Equal({"A-01-01", "A-01-02", ""}, Colonna(frm.grvInfo, "xx_ubicaz"))
            Assert.Equal({120D, 30D, 50D}, Colonna(frm.grvInfo, "xx_quant").Select(Function(s) CDec(s)))
            frm.cmdEsistenza.PerformClick()
            Assert.Equal({"1", "2"}, Colonna(frm.grvInfo, "xx_maga"))
            Assert.Equal({150D, 50D}, Colonna(frm.grvInfo, "xx_quant").Select(Function(s) CDec(s)))
            ' One step down from the first info row leaves focus on row handle 1.
            frm.cmdGiuInfo.PerformClick()
            Assert.Equal(1, frm.grvInfo.FocusedRowHandle)
            frm.cmdBarcode.PerformClick()
            ' The barcode view lists only the barcodes of the focused picking row's article.
            Assert.Equal({"8001234567895"}, Colonna(frm.grvInfo, "xx_barcode"))
            ' Cancelling returns to the picking panel with the info menu still visible.
            frm.cmdAnnullaInfo.PerformClick()
            Assert.True(frm.pnPick.Visible)
            Assert.True(frm.pnInfo.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The picking row's size and lot narrow what the info views list, not just the article code.
    ''' </summary>
    <Fact>
    Public Sub LaTagliaEIlLottoDellaRigaRestringonoEsistenzeEBarcode()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            frm.cmdInfo.PerformClick()
            'A004 taglia M: non l'esistenza della L, ne' il suo barcode
            FocalizzaRiga(frm.grvPick, "mp_codart", "A004")
            frm.cmdDetArtico.PerformClick()
            frm.cmdEsistenza.PerformClick()
            ' Only the M stock of 10 remains, because the L quantity of the same article is left
            ' out.
            Assert.Equal({10D}, Colonna(frm.grvInfo, "xx_quant").Select(Function(s) CDec(s)))
            frm.cmdBarcode.PerformClick()
            Assert.Equal({"8001234567901"}, Colonna(frm.grvInfo, "xx_barcode"))
            'A002 lotto 1: solo l'ubicazione che tiene quel lotto
            frm.cmdAnnullaInfo.PerformClick()
            FocalizzaRiga(frm.grvPick, "mp_codart", "A002")
            frm.cmdDetArtico.PerformClick()
            ' The stock by location view is cut to the one location that holds the row's lot.
            frm.cmdEsisubic.PerformClick()
            Assert.Equal({"A-01-02"}, Colonna(frm.grvInfo, "xx_ubicaz"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Document details are shown and edited per document of the picking, and each edited field is
    ''' written to its own TESTPIC row.
    ''' </summary>
    <Fact>
    Public Sub EstremiMostraLaNotaESalvaICampiLasciati()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            ' Sets the checked quantities so that A001 has 10, A002 has 1 and every other row has
            ' 0; the colours asserted for document 1 come from these values.
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_quantriscr = CASE mp_codart WHEN 'A001' THEN 10 WHEN 'A002' THEN 1 ELSE 0 END WHERE mp_idpick = 1")
            PrendiPicking(frm, 1)
            FocalizzaRiga(frm.grvPick, "mp_codart", "A002")
            frm.cmdInfo.PerformClick()
            frm.cmdEstremi.PerformClick()
            Assert.True(frm.pnEstremi.Visible)
            Assert.Equal("1", CStr(frm.cbEstremi.SelectedValue))
            Assert.Equal(2, frm.cbEstremi.Items.Count)
            Assert.Contains("Nota 101", frm.lbEstremi.Text)
            Assert.Equal({"A001", "A002"}, Colonna(frm.grvEstremi, "xx_codart"))
            Assert.Equal({"V", "N"}, Colonna(frm.grvEstremi, "xx_colore"))

            ' Switching to document 2 reloads the grid, and both of its rows show G.
            frm.cbEstremi.SelectedValue = "2"
            Assert.Equal({"G", "G"}, Colonna(frm.grvEstremi, "xx_colore"))
            ' Setting Text moves no focus, so each Validated handler is called directly; that call
            ' is what writes the field to TESTPIC.
            frm.edColli.Text = "3" : frm.edColli_Validated(frm.edColli, EventArgs.Empty)
            ' The comma is the decimal separator here: 123456,78 is stored as 123456.78 and 3,2 as
            ' 3.2.
            frm.edLordo.Text = "123456,78" : frm.edLordo_Validated(frm.edLordo, EventArgs.Empty)
            frm.edNetto.Text = "3,2" : frm.edNetto_Validated(frm.edNetto, EventArgs.Empty)
            frm.edAspetto.Text = "Scatola" : frm.edAspetto_Validated(frm.edAspetto, EventArgs.Empty)
            ' Unchecking ckChiusa saves N with no handler call.
            frm.ckChiusa.Checked = False
            ' Ordered by tp_rigapick, index 1 is document 2 and index 0 is document 1. Document 1
            ' must stay untouched: 0 packages, an empty appearance and S.
            Dim dtt As DataTable = Query(frm, "SELECT tp_totcoll, tp_peso, tp_pesonetto, tp_aspetto, tp_flchiusa FROM TESTPIC WHERE tp_idpick = 1 ORDER BY tp_rigapick")
            Assert.Equal({3.0, 123456.78, 3.2}, {CDbl(dtt.Rows(1)!tp_totcoll), CDbl(dtt.Rows(1)!tp_peso), CDbl(dtt.Rows(1)!tp_pesonetto)})
            Assert.Equal({"Scatola", "N"}, {dtt.Rows(1)!tp_aspetto, dtt.Rows(1)!tp_flchiusa})
            Assert.Equal({0.0, "", "S"}, {CDbl(dtt.Rows(0)!tp_totcoll), dtt.Rows(0)!tp_aspetto, dtt.Rows(0)!tp_flchiusa})

            ' Leaving document 2 and coming back rereads the fields from the table, so the gross
            ' weight reappears in the same comma format.
            frm.cbEstremi.SelectedValue = "1"
            frm.cbEstremi.SelectedValue = "2"
            Assert.Equal("123456,78", frm.edLordo.Text)
            ' Clearing the appearance changes only the field; the Validated call after it saves
            ' the empty string.
            frm.cmdCancAspetto.PerformClick()
            frm.edAspetto_Validated(frm.edAspetto, EventArgs.Empty)
            Assert.Equal("", Valore(frm, "SELECT tp_aspetto FROM TESTPIC WHERE tp_idpick = 1 AND tp_rigapick = 2"))
            frm.cmdGrigliaEstremi.PerformClick()
            Assert.True(frm.grEstremi.Visible)
            frm.cmdIndEst.PerformClick()
            Assert.True(frm.pnPick.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' With filter S the picking grid has no rows and so no focused row, yet the details still find
    ''' both documents and their articles.
    ''' </summary>
    <Fact>
    Public Sub EstremiAGrigliaVuotaTrovaLeNoteDalPaccoInUso()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            frm.cbFiltro.SelectedValue = "S"
            Assert.Equal(0, frm.grvPick.RowCount)
            frm.cmdInfo.PerformClick()
            frm.cmdEstremi.PerformClick()
            Assert.Equal(2, frm.cbEstremi.Items.Count)
            Assert.Equal({"A001", "A002"}, Colonna(frm.grvEstremi, "xx_codart"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EtichetteArticoloStampanoIlNumeroChiesto()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        ' The label print writes its output to this text file under StampeDir, and the test reads
        ' it back.
        Dim strStampa As String = Path.Combine(AppDi(frm).StampeDir, "BSVESTCO.txt")
        Try
            'la riga in taglia L prende il barcode della L, non il primo dell'articolo (della M)
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_tctaglia = 'L' WHERE mp_codart = 'A004'")
            PrendiPicking(frm, 1)
            FocalizzaRiga(frm.grvPick, "mp_codart", "A004")
            frm.cmdInfo.PerformClick()
            ' Answering 0 to the quantity prompt prints nothing, so no file is created.
            AppDi(frm).Risposte.Enqueue("0")
            frm.cmdEtichetArtico.PerformClick()
            Assert.False(File.Exists(strStampa))
            ' Answering 2 writes a job of two rows.
            AppDi(frm).Risposte.Enqueue("2")
            frm.cmdEtichetArtico.PerformClick()
            Dim strTesto As String = File.ReadAllText(strStampa)
            Assert.Contains("rows: 2", strTesto)
            ' Counts the LF-separated lines that hold both the article and the L barcode: one per
            ' label, two in all.
            Assert.Equal(2, strTesto.Split({vbLf}, StringSplitOptions.None).Count(Function(r) r.Contains("A004") AndAlso r.Contains("8001234567932")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnBarcodeMemorizzatoVieneAccettatoDallaLettura()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            frm.cmdOpzioni.PerformClick()
            ' The prompts dequeue these answers in order: barcode, article, unit of measure, size.
            For Each strRisposta As String In {"8009999999990", "A004", "PZ", "M"}
                AppDi(frm).Risposte.Enqueue(strRisposta)
            Next
            frm.edMemBC.PerformClick()
            Assert.Contains("Barcode salvato correttamente", AppDi(frm).Messaggi)
            Dim dtr As DataRow = Query(frm, "SELECT * FROM BARCODE WHERE bc_code = '8009999999990'").Rows(0)
            ' bc_fase is saved as 0 next to the answers given.
            Assert.Equal({"A004", "PZ", "0", "M"}, {dtr!bc_codart.ToString, dtr!bc_unmis.ToString, dtr!bc_fase.ToString, dtr!bc_tagl.ToString})
            'la lettura trova l'articolo e prende la taglia dal barcode: si passa all'ubicazione
            frm.cmdIndOpz.PerformClick()
            frm.edArtico.Text = "8009999999990"
            ' Return on the read barcode finds A004 with size M, and the form moves on to the
            ' location panel.
            frm.edArtico_KeyDown(frm.edArtico, New KeyEventArgs(Keys.Return))
            Assert.True(frm.pnUbicaz.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
