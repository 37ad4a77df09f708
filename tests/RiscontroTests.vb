''' <summary>Checking rows by scanning (riscontro), editing and splitting rows.</summary>
Public Class RiscontroTests
    ''' <summary>
    ''' This is a single shared Enter event for the tests that call KeyDown handlers directly; Leggi
    ''' builds a fresh event for each call instead.
    ''' </summary>
    Private Shared ReadOnly Invio As New KeyEventArgs(Keys.Return)

    ''' <summary>Types strTesto into the field and presses Enter on it, as the reader does.</summary>
    Friend Shared Sub Leggi(ByVal frm As FRMRMPICK, ByVal ed As Control, ByVal strTesto As String)
        ' The text is set before the handler runs because each handler reads the field's own text.
        ' The Select on the control name routes Enter to the matching handler. For any other
        ' control, only the text changes.
        ed.Text = strTesto
        Select Case ed.Name
            Case "edArtico" : frm.edArtico_KeyDown(ed, New KeyEventArgs(Keys.Return))
            Case "edUbic" : frm.edUbic_KeyDown(ed, New KeyEventArgs(Keys.Return))
            Case "edLotto" : frm.edLotto_KeyDown(ed, New KeyEventArgs(Keys.Return))
            Case "edMatr" : frm.edMatr_KeyDown(ed, New KeyEventArgs(Keys.Return))
            Case "edComm" : frm.edComm_KeyDown(ed, New KeyEventArgs(Keys.Return))
        End Select
        ' DoEvents lets queued UI work, such as panel and focus changes, run before the caller
        ' asserts.
        Application.DoEvents()
    End Sub

    Private Shared Function Riga(ByVal frm As FRMRMPICK, ByVal lIdPick As Integer, ByVal lRigaPick As Integer, ByVal lRiga As Integer) As DataRow
        Return Query(frm, "SELECT * FROM MOVPIC WHERE mp_idpick = @p0 AND mp_rigapick = @p1 AND mp_riga = @p2", lIdPick, lRigaPick, lRiga).Rows(0)
    End Function

    ''' <summary>
    ''' The proposed location is A-01-01, yet five reads of lowercase a-01-02 are accepted without a
    ''' message. Each read counts one piece, so row (2,1,2) ends at 5. The location is stored as
    ''' A-01-02, so it is compared and saved in upper case.
    ''' </summary>
    <Fact>
    Public Sub UnArticoloLettoFinoAllUbicazioneDiventaVerde()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 2)
            Leggi(frm, frm.edArtico, "A001")
            Assert.True(frm.pnUbicaz.Visible)
            Assert.Equal("Ubicazione: A-01-01", frm.lbUbic.Text)
            For i As Integer = 1 To 5
                Leggi(frm, frm.edUbic, "a-01-02")
            Next
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
            Dim dtr As DataRow = Riga(frm, 2, 1, 2)
            Assert.Equal(5.0, CDbl(dtr!mp_quantriscr))
            Assert.Equal("A-01-02", dtr!mp_ubicaz)
            FocalizzaRiga(frm.grvPick, "mp_codart", "A001")
            ' The completed row gets status V, and the reader returns to the item panel.
            Assert.Equal("V", frm.grvPick.NTSGetCurrentDataRow()!xx_status)
            Assert.True(frm.pnArtico.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Picking 1's A001 row starts in package 100. Three pieces are read there, and then cmdUbicaz
    ''' leaves the location panel. Package 101 is created and made the package in use.
    ''' </summary>
    <Fact>
    Public Sub UnaRigaIniziataInUnPaccoProsegueNelPaccoInUso()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            Leggi(frm, frm.edArtico, "A001")
            For i As Integer = 1 To 3
                Leggi(frm, frm.edUbic, "A-01-01")
            Next
            frm.cmdUbicaz.PerformClick()
            frm.cmdInfoPacco.PerformClick()
            frm.cmdCreaPacco.PerformClick()
            frm.cbPaccoInUso.SelectedValue = "101"
            frm.cmdPick.PerformClick()
            ' The next piece goes to package 101. The row is split at the checked quantity: 3 of
            ' 10 stay in package 100, fully checked, and the remaining 7 move to a new row in 101
            ' with 1 checked.
            Leggi(frm, frm.edArtico, "A001")
            Leggi(frm, frm.edUbic, "A-01-01")
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
            Assert.Equal({"100 3 3", "101 7 1"}, Query(frm, "SELECT mp_pacco || ' ' || CAST(mp_quant AS INTEGER) || ' ' || CAST(mp_quantriscr AS INTEGER) FROM MOVPIC" &
                                                         " WHERE mp_idpick = 1 AND mp_codart = 'A001' ORDER BY mp_riga").AsEnumerable.Select(Function(r) r(0).ToString))
            'ogni pacco mostra solo i suoi pezzi
            frm.cmdUbicaz.PerformClick()
            frm.cmdInfoPacco.PerformClick()
            frm.cbPacco1.SelectedValue = "100"
            ' The package info grid shows only the selected package's rows, so each package
            ' reports just its own quantity.
            Assert.Equal({"3"}, Colonna(frm.grvPacco1, "xx_p1quant").Select(Function(q) CDec(q).ToString("0")))
            frm.cbPacco1.SelectedValue = "101"
            Assert.Equal({"1"}, Colonna(frm.grvPacco1, "xx_p1quantriscr").Select(Function(q) CDec(q).ToString("0")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnBarcodePortaTagliaEFase()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            'taglia M dal barcode: niente richiesta della taglia
            Leggi(frm, frm.edArtico, "8001234567901")
            Assert.True(frm.pnUbicaz.Visible)
            Leggi(frm, frm.edUbic, "A-01-01")
            Leggi(frm, frm.edUbic, "A-01-01")
            Assert.Equal(2.0, CDbl(Riga(frm, 1, 2, 1)!mp_quantriscr))
            Assert.Equal("M", Riga(frm, 1, 2, 1)!mp_tctaglia)
            'fase 20 dal barcode: niente richiesta della fase, poi la commessa; articolo senza ubicazioni
            Leggi(frm, frm.edArtico, "8001234567925")
            Assert.True(frm.pnComm.Visible)
            ' Commessa 99 is rejected and the commessa panel stays open. Commessa 10 is accepted,
            ' and the phase from the barcode is stored as 20. No location is asked for, so
            ' mp_ubicaz stays empty.
            Leggi(frm, frm.edComm, "99")
            Assert.True(frm.pnComm.Visible)
            Leggi(frm, frm.edComm, "10")
            Assert.True(frm.pnArtico.Visible)
            Dim dtr As DataRow = Riga(frm, 1, 2, 2)
            Assert.Equal(1.0, CDbl(dtr!mp_quantriscr))
            Assert.Equal(20L, CLng(dtr!mp_fase))
            Assert.Equal("", dtr!mp_ubicaz)
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FaseETagliaSiScelgonoDagliElenchi()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            ' A005 opens the phase panel with 20 preselected out of two choices. Confirming it
            ' leads to the commessa, and the commessa read checks one piece.
            Leggi(frm, frm.edArtico, "A005")
            Assert.True(frm.pnFase.Visible)
            Assert.Equal("20", frm.cbFase.SelectedValue)
            Assert.Equal(2, CType(frm.cbFase.DataSource, DataTable).Rows.Count)
            frm.cmdFaseok.PerformClick()
            Leggi(frm, frm.edComm, "10")
            Assert.Equal(1.0, CDbl(Riga(frm, 1, 2, 2)!mp_quantriscr))
            ' A004 opens the size panel. Choosing M leads to the location panel, and one read
            ' there checks the size-M row (1,2,1).
            Leggi(frm, frm.edArtico, "A004")
            Assert.True(frm.pnTagl.Visible)
            frm.cbTagl.SelectedValue = "M"
            frm.cmdTaglok.PerformClick()
            Assert.True(frm.pnUbicaz.Visible)
            Leggi(frm, frm.edUbic, "A-01-01")
            Assert.Equal(1.0, CDbl(Riga(frm, 1, 2, 1)!mp_quantriscr))
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnArticoloALottiRifiutaUnLottoCheNonHa()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            Leggi(frm, frm.edArtico, "A002")
            Assert.True(frm.pnLotto.Visible)
            ' An unknown lot turns the lot label red and adds a message naming it. Messaggi
            ' accumulates, so the later counts are cumulative.
            Leggi(frm, frm.edLotto, "L9999")
            Assert.Equal(Drawing.Color.Red, frm.lbLotto.BackColor)
            Assert.Contains("L9999", AppDi(frm).Messaggi(0))
            'lotto dell'articolo, ma non quello della nota
            Leggi(frm, frm.edLotto, "L2026B")
            Assert.True(frm.pnLotto.Visible)
            Assert.Equal(2, AppDi(frm).Messaggi.Count)
            Leggi(frm, frm.edLotto, "L2026A")
            Assert.True(frm.pnUbicaz.Visible)
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.Equal(1.0, CDbl(Riga(frm, 1, 1, 2)!mp_quantriscr))
            ' An unknown item code turns the item label red and adds the third message.
            Leggi(frm, frm.edArtico, "XYZ")
            Assert.Equal(Drawing.Color.Red, frm.lbArtico.BackColor)
            Assert.Equal(3, AppDi(frm).Messaggi.Count)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnaMatricolaPrendeUnPezzoESiRiscontraUnaVolta()
        Dim strDb As String = NuovoDb()
        ' A separate session sets A003 to 2 pieces before the form opens, so the picking is loaded
        ' with that quantity.
        Call New AppDiProva(strDb, "mario").EseguiSQL("UPDATE MOVPIC SET mp_quant = 2 WHERE mp_idpick = 2 AND mp_codart = 'A003'")
        Dim frm As FRMRMPICK = Avvia(strDb)
        Try
            PrendiPicking(frm, 2)
            Leggi(frm, frm.edArtico, "A003")
            Assert.True(frm.pnMatr.Visible)
            ' The serial number takes a single piece. Row (2,1,1) drops to quantity 1 with SN001
            ' checked, and the other piece moves to new row 3, which has no serial number and
            ' nothing checked.
            Leggi(frm, frm.edMatr, "SN001")
            Leggi(frm, frm.edUbic, "B-02-01")
            Dim dtr As DataRow = Riga(frm, 2, 1, 1)
            Assert.Equal("SN001", dtr!mp_matric)
            Assert.Equal(1.0, CDbl(dtr!mp_quant))
            Assert.Equal(1.0, CDbl(dtr!mp_quantriscr))
            'il secondo pezzo e' passato a una riga nuova, senza matricola
            dtr = Riga(frm, 2, 1, 3)
            Assert.Equal("", dtr!mp_matric)
            Assert.Equal(1.0, CDbl(dtr!mp_quant))
            Assert.Equal(0.0, CDbl(dtr!mp_quantriscr))
            Leggi(frm, frm.edUbic, "")
            Leggi(frm, frm.edArtico, "A003")
            ' SN001 is already used, so it is refused with a message naming it and the serial
            ' panel stays open. SN002 is accepted and lands on row 3.
            Leggi(frm, frm.edMatr, "SN001")
            Assert.True(frm.pnMatr.Visible)
            Assert.Contains("SN001", String.Join("|", AppDi(frm).Messaggi))
            Leggi(frm, frm.edMatr, "SN002")
            Leggi(frm, frm.edUbic, "B-02-01")
            Assert.Equal("SN002", Riga(frm, 2, 1, 3)!mp_matric)
            Assert.Equal(1.0, CDbl(Riga(frm, 2, 1, 3)!mp_quantriscr))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnUnitaDiCaricoPortaArticoloLottoEQuantita()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            ' The load unit supplies item, lot and quantity. One location read checks 3 on row
            ' (1,1,2) with lot 1, and the unit is marked ud_bloccata = S.
            Leggi(frm, frm.edArtico, "U0001")
            Assert.True(frm.pnUbicaz.Visible)
            Leggi(frm, frm.edUbic, "A-01-02")
            Dim dtr As DataRow = Riga(frm, 1, 1, 2)
            Assert.Equal(3.0, CDbl(dtr!mp_quantriscr))
            Assert.Equal(1L, CLng(dtr!mp_lotto))
            Assert.True(frm.pnArtico.Visible)
            Assert.Equal("S", Valore(frm, "SELECT ud_bloccata FROM UDC WHERE ud_codudc = 'U0001'"))
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnUnitaDiCaricoConPiuArticoliLiRiscontraTuttiSullaStessaUbicazione()
        'il cambio automatico del lotto passa al lotto anche gli articoli che non ne hanno
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={"BSRMPICK|OPZIONI|.|IgnoraLottiAttribuitiInNote|-1"})
        Try
            PrendiPicking(frm, 2)
            ' U0002 switches the form into multi-unit mode. A single location read checks row
            ' (2,1,2) with 5 and row (2,1,1) with 1, both at A-01-02.
            Leggi(frm, frm.edArtico, "U0002")
            Assert.True(frm.oClePick.bDaMultiUdC)
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.Equal(5.0, CDbl(Riga(frm, 2, 1, 2)!mp_quantriscr))
            Assert.Equal(1.0, CDbl(Riga(frm, 2, 1, 1)!mp_quantriscr))
            Assert.Equal("A-01-02", Riga(frm, 2, 1, 1)!mp_ubicaz)
            ' Exactly one message is raised, and it names A006. The queue of further units is
            ' empty afterwards.
            Assert.Equal(1, AppDi(frm).Messaggi.Count)
            Assert.Contains("A006", AppDi(frm).Messaggi(0))
            Assert.Equal(0, frm.oClePick.dttNextUdC.Rows.Count)
            Assert.True(frm.pnArtico.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub
    ''' <summary>Sends the keys a reader sends for strCodice (FNC1 as Ctrl+]), with the text the box then holds, and Enter.</summary>
    Private Shared Sub LeggiTasti(ByVal frm As FRMRMPICK, ByVal strCodice As String)
        For Each c As Char In strCodice
            Dim tasti As New List(Of Keys)
            If c = Chr(29) Then
                tasti.Add(Keys.ControlKey)
                tasti.Add(Keys.OemCloseBrackets Or Keys.Control)
            ElseIf Char.IsDigit(c) Then
                tasti.Add(Keys.D0 + (AscW(c) - AscW("0"c)))
            Else
                tasti.Add(Keys.ShiftKey)
                tasti.Add(Keys.A + (AscW(c) - AscW("A"c)))
            End If
            For Each k As Keys In tasti
                frm.edArtico_KeyDown(frm.edArtico, New KeyEventArgs(k))
            Next
        Next
        ' Leggi then sets the text the box would hold, which is the code without Chr(29), and
        ' presses Enter.
        Leggi(frm, frm.edArtico, strCodice.Replace(Chr(29), ""))
    End Sub

    <Fact>
    Public Sub UnEAN128PortaLottoEQuantita()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            ' The GS1 string carries AI 10 with lot L2026A, ended by Chr(29) as FNC1, then AI 30
            ' with count 2. One location read therefore checks 2 on row (1,1,2) with lot 1.
            LeggiTasti(frm, "0108001234567918" & "10L2026A" & Chr(29) & "302")
            Assert.True(frm.pnUbicaz.Visible)
            Leggi(frm, frm.edUbic, "A-01-02")
            Dim dtr As DataRow = Riga(frm, 1, 1, 2)
            Assert.Equal(2.0, CDbl(dtr!mp_quantriscr))
            Assert.Equal(1L, CLng(dtr!mp_lotto))
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnUbicazioneSbagliataERifiutata()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 2)
            Leggi(frm, frm.edArtico, "A001")
            ' An unknown location turns the location label red and adds a message naming it.
            Leggi(frm, frm.edUbic, "Z-99-99")
            Assert.Equal(Drawing.Color.Red, frm.lbUbic.BackColor)
            Assert.Contains("Z-99-99", AppDi(frm).Messaggi(0))
            Leggi(frm, frm.edUbic, "A-01-02")
            'la riga cominciata su A-01-02 non si finisce da un'altra ubicazione
            Leggi(frm, frm.edUbic, "A-01-01")
            Assert.Equal(Drawing.Color.Red, frm.lbArtico.BackColor)
            Dim dtr As DataRow = Riga(frm, 2, 1, 2)
            Assert.Equal(1.0, CDbl(dtr!mp_quantriscr))
            Assert.Equal("A-01-02", dtr!mp_ubicaz)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IlResocontoPrimaConfermaIlContoEStaccaIlResto()
        ' With this option, a summary appears after the location read and before anything is
        ' written, proposing 1.
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={"BSRMPICK|OPZIONI|.|MostraResocontoPrimaRiscontroRiga|-1"})
        Try
            PrendiPicking(frm, 2)
            Leggi(frm, frm.edArtico, "A001")
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.True(frm.pnPreFineRiscontro.Visible)
            Assert.Equal("1", frm.edPreFineRisc.Text)
            ' Cancelling returns to the item panel and leaves 0 checked.
            frm.cmdPreFineAnnulla.PerformClick()
            Assert.True(frm.pnArtico.Visible)
            Assert.Equal(0.0, CDbl(Riga(frm, 2, 1, 2)!mp_quantriscr))
            Leggi(frm, frm.edArtico, "A001")
            Leggi(frm, frm.edUbic, "A-01-02")
            ' Confirming 3 on the 5-piece row splits it. Row 2 becomes 3 pieces with all 3
            ' checked, and the remaining 2 move to new row 3 with nothing checked.
            frm.edPreFineRisc.Text = "3"
            frm.cmdPreFineOk.PerformClick()
            Dim dtr As DataRow = Riga(frm, 2, 1, 2)
            Assert.Equal(3.0, CDbl(dtr!mp_quant))
            Assert.Equal(3.0, CDbl(dtr!mp_quantriscr))
            dtr = Riga(frm, 2, 1, 3)
            Assert.Equal(2.0, CDbl(dtr!mp_quant))
            Assert.Equal(0.0, CDbl(dtr!mp_quantriscr))
            Assert.True(frm.pnArtico.Visible)
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IlResocontoDopoSiModificaESiConferma()
        ' With this option, the summary shows 1 after the location read, but nothing is written
        ' yet.
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={"BSRMPICK|OPZIONI|.|MostraResocontoDopoRiscontroRiga|-1"})
        Try
            PrendiPicking(frm, 2)
            Leggi(frm, frm.edArtico, "A001")
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.True(frm.pnFineRiscontro.Visible)
            Assert.Equal("1", frm.edRiscontrata.Text)
            Assert.Equal(0.0, CDbl(Riga(frm, 2, 1, 2)!mp_quantriscr))
            ' Modifica enables the quantity field. Confirming 4 writes 4 at A-01-02 and returns to
            ' the picking panel.
            frm.cmdModifica.PerformClick()
            Assert.True(frm.edRiscontrata.Enabled)
            frm.edRiscontrata.Text = "4"
            frm.cmdConferma.PerformClick()
            Dim dtr As DataRow = Riga(frm, 2, 1, 2)
            Assert.Equal(4.0, CDbl(dtr!mp_quantriscr))
            Assert.Equal("A-01-02", dtr!mp_ubicaz)
            Assert.True(frm.pnPick.Visible)
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub QuantitaELottoSiModificanoSullaRiga()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            frm.cmdStrum.PerformClick()
            frm.cmdModificaQta.PerformClick()
            Assert.True(frm.pnQta.Visible)
            'articolo a ubicazioni non ancora riscontrato: la quantita' si da' leggendo l'ubicazione
            FocalizzaRiga(frm.grvPick, "mp_codart", "A001")
            frm.edQta.Text = "3"
            frm.edQta_KeyDown(frm.edQta, Invio)
            Assert.Equal(0.0, CDbl(Riga(frm, 1, 1, 1)!mp_quantriscr))
            Assert.Equal(1, AppDi(frm).Messaggi.Count)
            ' A005 has no locations, so typing 1 checks its row directly and turns it V.
            FocalizzaRiga(frm.grvPick, "mp_codart", "A005")
            frm.edQta.Text = "1"
            frm.edQta_KeyDown(frm.edQta, Invio)
            Assert.Equal(1.0, CDbl(Riga(frm, 1, 2, 2)!mp_quantriscr))
            FocalizzaRiga(frm.grvPick, "mp_codart", "A005")
            Assert.Equal("V", frm.grvPick.NTSGetCurrentDataRow()!xx_status)
            ' cmdCancQta clears the quantity field.
            frm.cmdCancQta.PerformClick()
            Assert.Equal(0D, CLN__STD.NTSCDec(frm.edQta.Text))

            frm.cmdLottoQta.PerformClick()
            Assert.True(frm.edMLotto.Visible)
            ' Setting lot L2026B on A002's row (1,1,2) stores lot 2 and its code. The message
            ' count stays at 1, so the lot change raised no message.
            FocalizzaRiga(frm.grvPick, "mp_codart", "A002")
            frm.edMLotto.Text = "L2026B"
            frm.edMLotto_KeyDown(frm.edMLotto, Invio)
            Dim dtr As DataRow = Riga(frm, 1, 1, 2)
            Assert.Equal(2L, CLng(dtr!mp_lotto))
            Assert.Equal("L2026B", dtr!mp_codalflot)
            frm.cmdCancQta.PerformClick()
            Assert.Equal("", frm.edMLotto.Text)
            Assert.Equal(1, AppDi(frm).Messaggi.Count)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SpezzaDaAllaRigaNuovaLaQuantitaChiesta()
        ' The queued "2" answers the split prompt. The 5-piece A001 row becomes 3, and new row 3
        ' gets 2. Focus moves to the new row, and all three rows show G.
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={"BSRMPICK|OPZIONI|.|MostraPulsanteSpezza|-1"})
        Try
            PrendiPicking(frm, 2)
            FocalizzaRiga(frm.grvPick, "mp_codart", "A001")
            frm.cmdStrum.PerformClick()
            AppDi(frm).Risposte.Enqueue("2")
            frm.cmdSpezza.PerformClick()
            Assert.Equal(3.0, CDbl(Riga(frm, 2, 1, 2)!mp_quant))
            Assert.Equal(2.0, CDbl(Riga(frm, 2, 1, 3)!mp_quant))
            Assert.Equal(3, CInt(frm.grvPick.NTSGetCurrentDataRow()!mp_riga))
            Assert.Equal({"G", "G", "G"}, Colonna(frm.grvPick, "xx_status"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnnullaTornaAllArticoloSenzaScrivere()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            PrendiPicking(frm, 1)
            Leggi(frm, frm.edArtico, "A002")
            ' Cancelling from the lot panel, and then from the location panel, returns to the item
            ' panel. Nothing is checked, so the sum stays 0.
            frm.cmdLotto.PerformClick()
            Assert.True(frm.pnArtico.Visible)
            Leggi(frm, frm.edArtico, "A001")
            frm.cmdUbicaz.PerformClick()
            Assert.True(frm.pnArtico.Visible)
            Assert.Equal(0.0, CDbl(Valore(frm, "SELECT SUM(mp_quantriscr) FROM MOVPIC WHERE mp_idpick = 1")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The location proposed for A001 of picking 2 with the options given, on the demo data where another operator
    ''' has checked 10 pieces at A-01-01 (35 in stock, against 30 at A-01-02, loaded earlier).
    ''' </summary>
    Private Shared Function Proposta(ByVal ParamArray impostazioni() As String) As String
        ' In a luigi session, picking 1 is marked as luigi's with 10 A001 pieces checked. Stock at
        ' A-01-01 is set to 35, and a last-load date is set on A-01-02. The proposal is then read
        ' from a fresh form on picking 2.
        Dim strDb As String = NuovoDb()
        With New AppDiProva(strDb, "luigi")
            .EseguiSQL("UPDATE TESTPIC SET tp_stato = 'P', tp_opnomest = 'luigi' WHERE tp_idpick = 1")
            .EseguiSQL("UPDATE MOVPIC SET mp_quantriscr = 10 WHERE mp_idpick = 1 AND mp_codart = 'A001'")
            .EseguiSQL("UPDATE ESISTUBI SET eu_quant = 35 WHERE eu_codart = 'A001' AND eu_ubicaz = 'A-01-01'")
            .EseguiSQL("UPDATE ESISTUBI SET eu_dtultcar = '2026-01-01' WHERE eu_codart = 'A001' AND eu_ubicaz = 'A-01-02'")
        End With
        Dim frm As FRMRMPICK = Avvia(strDb, impostazioni:=impostazioni)
        Try
            PrendiPicking(frm, 2)
            Leggi(frm, frm.edArtico, "A001")
            Return frm.lbUbic.Text
        Finally
            frm.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub LUbicazioneConsigliataSegueLeOpzioni()
        ' By default, A-01-01 wins with 35 against 30. Counting luigi's 10 in progress leaves 25
        ' at A-01-01, so A-01-02 wins. Ordering by last-load date also picks A-01-02.
        Assert.Equal("Ubicazione: A-01-01", Proposta())
        Assert.Equal("Ubicazione: A-01-02", Proposta("BSRMPICK|OPZIONI|.|ConsideraMovimentiInCorso|-1"))
        Assert.Equal("Ubicazione: A-01-02", Proposta("BSRMPICK|OPZIONI|.|PropostaUbicazPerDataUltimoCarico|-1"))
    End Sub

    <Fact>
    Public Sub IlControlloDellEsistenzaChiedeSeManca()
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={"BSRMPICK|OPZIONI|.|ControllaEsistenzaUbicazione|-1"})
        Try
            PrendiPicking(frm, 1)
            'senza ubicazioni: la giacenza e' sull'ubicazione vuota e basta
            Leggi(frm, frm.edArtico, "A005")
            frm.cmdFaseok.PerformClick()
            Leggi(frm, frm.edComm, "10")
            Assert.Equal(1.0, CDbl(Riga(frm, 1, 2, 2)!mp_quantriscr))
            Assert.Empty(AppDi(frm).Messaggi)
            'A-01-02 non ha A004 taglia M: si chiede, con il si' come risposta proposta
            Leggi(frm, frm.edArtico, "8001234567901")
            ' With -1, the missing stock is asked about. The queued "N" refuses the read, so there
            ' is one message and 0 checked. The re-read gets no queued answer, takes the proposed
            ' yes and checks 1.
            AppDi(frm).Risposte.Enqueue("N")
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.Equal(1, AppDi(frm).Messaggi.Count)
            Assert.Equal(0.0, CDbl(Riga(frm, 1, 2, 1)!mp_quantriscr))
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.Equal(1.0, CDbl(Riga(frm, 1, 2, 1)!mp_quantriscr))
        Finally
            frm.Dispose()
        End Try
        ' With -2, the same read is refused with one message and 0 checked.
        frm = Avvia(NuovoDb(), impostazioni:={"BSRMPICK|OPZIONI|.|ControllaEsistenzaUbicazione|-2"})
        Try
            PrendiPicking(frm, 1)
            Leggi(frm, frm.edArtico, "8001234567901")
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.Equal(1, AppDi(frm).Messaggi.Count)
            Assert.Equal(0.0, CDbl(Riga(frm, 1, 2, 1)!mp_quantriscr))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RegoleDellaQuantita()
        Dim strDb As String = NuovoDb()
        ' A001 is set to 2.5 pieces. Two reads check 1 and then 2, and the residual 0.5 is below
        ' 1, so the row is completed to 2.5.
        Call New AppDiProva(strDb, "mario").EseguiSQL("UPDATE MOVPIC SET mp_quant = 2.5 WHERE mp_idpick = 2 AND mp_codart = 'A001'")
        Dim frm As FRMRMPICK = Avvia(strDb, impostazioni:={"BSRMPICK|OPZIONI|.|ModificaQtaArtUbic|-1",
                                                          "BSRMPICK|OPZIONI|.|CompletaResiduoMinoreDi1SeRiscontratoQta1|1"})
        Try
            PrendiPicking(frm, 2)
            'un residuo sotto 1 si completa riscontrando un pezzo alla volta
            Leggi(frm, frm.edArtico, "A001")
            Leggi(frm, frm.edUbic, "A-01-02")
            Leggi(frm, frm.edUbic, "A-01-02")
            Assert.Equal(2.5, CDbl(Riga(frm, 2, 1, 2)!mp_quantriscr))
            'con ModificaQtaArtUbic la quantita' di un articolo a ubicazioni si da' anche prima del riscontro
            frm.cmdStrum.PerformClick()
            frm.cmdModificaQta.PerformClick()
            ' With ModificaQtaArtUbic, A003's location row gets quantity 1 typed in directly, with
            ' no message.
            FocalizzaRiga(frm.grvPick, "mp_codart", "A003")
            frm.edQta.Text = "1"
            frm.edQta_KeyDown(frm.edQta, Invio)
            Assert.Equal(1.0, CDbl(Riga(frm, 2, 1, 1)!mp_quantriscr))
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
