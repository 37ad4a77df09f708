Imports System.IO

''' <summary>Suspend, delete, conclude the picking, and create and print the document.</summary>
Public Class CompletaTests
    ''' <summary>
    ''' The setting row that the tests typing quantities through Riscontra start with, written to
    ''' SETTINGS by Avvia.
    ''' </summary>
    Private Const QtaLibera As String = "BSRMPICK|OPZIONI|.|ModificaQtaArtUbic|-1"

    ''' <summary>Checks qta of the row of strCodart through the form's quantity edit.</summary>
    Private Shared Sub Riscontra(ByVal frm As FRMRMPICK, ByVal strCodart As String, ByVal strQta As String)
        ' FocalizzaRiga throws ArgumentException when strCodart is not in grvPick. The Enter key
        ' is then simulated by calling the KeyDown handler directly rather than sending a key.
        FocalizzaRiga(frm.grvPick, "mp_codart", strCodart)
        frm.edQta.Text = strQta
        frm.edQta_KeyDown(frm.edQta, New KeyEventArgs(Keys.Enter))
    End Sub

    <Fact>
    Public Sub SospendiEApriRitrovaIlPickingConIRiscontri()
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={QtaLibera})
        Try
            ' The aspect is set before the picking is taken so that, after the suspend, the empty
            ' tp_aspetto can only come from cmdCancAspetto having been saved.
            AppDi(frm).EseguiSQL("UPDATE TESTPIC SET tp_aspetto = 'Scatola' WHERE tp_idpick = 1")
            PrendiPicking(frm, 1)
            frm.cmdInfoPacco.PerformClick()
            frm.cmdCreaPacco.PerformClick()
            frm.cmdCreaPacco.PerformClick()
            frm.cbPaccoInUso.SelectedValue = "101"
            ' A004 goes to pack 101 and A001 and A002 to pack 100. That gives pp_multiprod "S" for
            ' 100 with two articles and "N" for 101 with one.
            Riscontra(frm, "A004", "1")
            frm.cbPaccoInUso.SelectedValue = "100"
            Riscontra(frm, "A001", "4")
            Riscontra(frm, "A002", "3")
            'l'aspetto cancellato resta solo in memoria fino al salvataggio
            frm.cmdPick.PerformClick()
            frm.cmdInfo.PerformClick()
            frm.cmdEstremi.PerformClick()
            frm.cbEstremi.SelectedValue = "1"
            frm.cmdCancAspetto.PerformClick()
            frm.cmdIndEst.PerformClick()
            frm.cmdIndinfo.PerformClick()
            frm.cmdOpzioni.PerformClick()
            ' The queued "S" answers yes to the suspend confirmation. With an empty queue a
            ' default-no dialog would answer No and the picking would stay open.
            AppDi(frm).Risposte.Enqueue("S")
            frm.cmdSospendi.PerformClick()
            Assert.True(frm.pnInizio.Visible)
            Assert.Equal("", Valore(frm, "SELECT tp_aspetto FROM TESTPIC WHERE tp_idpick = 1 AND tp_rigapick = 1"))
            'il pacco vuoto 102 e' cancellato; 100 ha due articoli, 101 uno
            Dim dtt As DataTable = Query(frm, "SELECT pp_codpacco || pp_multiprod FROM PACPICK WHERE pp_idpick = 1 ORDER BY pp_codpacco")
            ' Each row is pp_codpacco joined to pp_multiprod, e.g. "100S". Exactly two rows are
            ' expected, so pack 102, which never received a row, must be gone.
            Assert.Equal({"100S", "101N"}, dtt.AsEnumerable.Select(Function(r) r(0).ToString).ToArray)

            frm.cmdApri.PerformClick()
            ' Apri must list picking 1 alone, as the suspended picking of this operator.
            Assert.Equal({"1"}, Colonna(frm.grvApri, "xx_codpick").ToArray)
            frm.cmdConfermaApri.PerformClick()
            Assert.True(frm.pnPick.Visible)
            FocalizzaRiga(frm.grvPick, "mp_codart", "A001")
            ' The checked quantity of 4 typed before the suspend must come back from the database
            ' on reopening.
            Assert.Equal(4D, CDec(frm.grvPick.NTSGetCurrentDataRow()!mp_quantriscr))
            ' Confirmations starting "Sei sicuro" are filtered out; any other recorded message
            ' means an error or info dialog appeared.
            Assert.Equal("", String.Join("|", AppDi(frm).Messaggi.Where(Function(m) Not m.StartsWith("Sei sicuro"))))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>The notes and rows of picking 2, as text.</summary>
    Private Shared Function Picking2(ByVal frm As FRMRMPICK) As String
        ' Each row is flattened to its values joined by ";", so the two snapshots compare as one
        ' string covering notes and movement rows.
        Dim righe As New List(Of String)
        For Each strSQL As String In {"SELECT * FROM TESTPIC WHERE tp_idpick = 2 ORDER BY tp_rigapick", "SELECT * FROM MOVPIC WHERE mp_idpick = 2 ORDER BY mp_riga"}
            righe.AddRange(Query(frm, strSQL).AsEnumerable.Select(Function(r) String.Join(";", r.ItemArray)))
        Next
        Return String.Join(vbLf, righe)
    End Function

    <Fact>
    Public Sub CancellaRidaLeNoteComeEranoPrimaDellaPresa()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            ' The snapshot is taken before the picking is taken, so a cancel must restore exactly
            ' these values.
            Dim strPrima As String = Picking2(frm)
            PrendiPicking(frm, 2)
            ' A003 needs a serial and then a location, while A001 needs only a location. The
            ' concatenation then reads "SN-777B-02-01" for A003 and "A-01-01" for A001, whose
            ' serial is empty.
            RiscontroTests.Leggi(frm, frm.edArtico, "A003")
            RiscontroTests.Leggi(frm, frm.edMatr, "SN-777")
            RiscontroTests.Leggi(frm, frm.edUbic, "B-02-01")
            RiscontroTests.Leggi(frm, frm.edArtico, "A001")
            RiscontroTests.Leggi(frm, frm.edUbic, "A-01-01")
            Assert.Equal("SN-777B-02-01 A-01-01", Valore(frm, "SELECT GROUP_CONCAT(mp_matric || mp_ubicaz, ' ') FROM MOVPIC WHERE mp_idpick = 2 AND mp_quantriscr > 0"))
            frm.cmdOpzioni.PerformClick()
            AppDi(frm).Risposte.Enqueue("S")
            ' Cancelling must drop every pack of picking 2 and leave its notes and rows byte for
            ' byte as in the first snapshot.
            frm.cmdCancella.PerformClick()
            Assert.True(frm.pnInizio.Visible)
            Assert.Equal(0L, Valore(frm, "SELECT COUNT(*) FROM PACPICK WHERE pp_idpick = 2"))
            Assert.Equal(strPrima, Picking2(frm))

            'il prossimo operatore la riprende da capo: un'altra matricola va bene
            PrendiPicking(frm, 2)
            RiscontroTests.Leggi(frm, frm.edArtico, "A003")
            RiscontroTests.Leggi(frm, frm.edMatr, "SN-888")
            Assert.True(frm.pnUbicaz.Visible)
            Assert.Equal(1, AppDi(frm).Messaggi.Count)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LeDifferenzeElencanoSoloLeRigheCorteConLeColonneUsate()
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={QtaLibera})
        Try
            PrendiPicking(frm, 1)
            ' A001 is checked short (4), A004 is left at 0, while A002 and A005 get a quantity.
            ' The differences must list only A001 and A004, in that order.
            Riscontra(frm, "A001", "4")
            Riscontra(frm, "A002", "3")
            Riscontra(frm, "A005", "1")
            frm.cmdOpzioni.PerformClick()
            frm.cmdConcludi.PerformClick()
            Assert.True(frm.pnDiff.Visible)
            Assert.Equal({"A001", "A004"}, Colonna(frm.grvDiff, "xx_dcodart").ToArray)
            Assert.Equal({"4", "0"}, Colonna(frm.grvDiff, "xx_dquantriscr").Select(Function(s) CDec(s).ToString).ToArray)
            'solo la taglia (M di A004) e' valorizzata fra le righe corte
            Assert.True(frm.xx_dtctaglia.Visible)
            Assert.False(frm.xx_dlotto.Visible OrElse frm.xx_dfase.Visible OrElse frm.xx_dcommeca.Visible OrElse frm.xx_dmatric.Visible)
            ' Leaving the differences must return to the options panel without concluding, so
            ' every note of picking 1 keeps state "P".
            frm.cmdAnnDiff.PerformClick()
            Assert.True(frm.pnOpz.Visible)
            Assert.Equal("P", Valore(frm, "SELECT MIN(tp_stato) FROM TESTPIC WHERE tp_idpick = 1"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CompletaConDDTCreaNumeraEStampaIlDocumento()
        Dim strDb As String = NuovoDb()
        Dim frm As FRMRMPICK = Avvia(strDb, impostazioni:={"BSRMPICK|OPZIONI|.|ChiediCreazioneDocumento|-1", "BSRMPICK|OPZIONI|.|StampaDopoCreazioneDoc|-1",
                                                          "BSRMPICK|OPZIONIUT|.|SerieDDT|D", "BSRMPICK|OPZIONI|.|UsaNumeroPacchiComeColli|-1",
                                                          "BSVEBOLL|OPZIONI|.|RiportaPesoColliNotaPrelievo|1"})
        ' Document 7 of series D this year already exists, so the new DDT must get number 8.
        Dim lAnno As Integer = Date.Today.Year
        Try
            AppDi(frm).EseguiSQL("INSERT INTO TESTMAG (codditt, tm_tipork, tm_anno, tm_serie, tm_numdoc, tm_conto, tm_magaz) VALUES ('PROVA', 'B', @p0, 'D', 7, 1001, 1)", lAnno)
            ' The weight set on note 3 must be carried onto the DDT because of
            ' RiportaPesoColliNotaPrelievo.
            AppDi(frm).EseguiSQL("UPDATE TESTPIC SET tp_peso = 12.5 WHERE tp_idpick = 3")
            PrendiPicking(frm, 3)
            Riscontra(frm, "A006", "20")
            Riscontra(frm, "A001", "3")
            frm.cmdOpzioni.PerformClick()
            frm.cmdConcludi.PerformClick()
            frm.cmdConfDiff.PerformClick()
            Assert.True(frm.pnCreaDoc.Visible)
            AppDi(frm).Risposte.Enqueue("S")
            frm.cmdCreaDDT.PerformClick()
            Assert.True(frm.pnInizio.Visible)

            'colli = pacchi usati, peso riportato dalla nota
            Assert.Equal("B " & lAnno & " D 8 1003 1 12.5", Valore(frm, "SELECT tm_tipork || ' ' || tm_anno || ' ' || tm_serie || ' ' || tm_numdoc || ' ' || tm_conto" &
                                                                 " || ' ' || CAST(tm_totcoll AS INTEGER) || ' ' || tm_peso FROM TESTMAG WHERE tm_idpick = 3"))
            Dim dttMov As DataTable = Query(frm, "SELECT mm_codart || ' ' || mm_quant || ' ' || mm_stasino FROM MOVMAG WHERE mm_tipork = 'B' AND mm_anno = @p0" &
                                                 " AND mm_serie = 'D' AND mm_numdoc = 8 ORDER BY mm_riga", lAnno)
            ' Rows follow the checking order, with quantities stored as reals, e.g. "20.0".
            Assert.Equal({"A006 20.0 S", "A001 3.0 S"}, dttMov.AsEnumerable.Select(Function(r) r(0).ToString).ToArray)
            Assert.Equal("C", Valore(frm, "SELECT MAX(tp_stato) FROM TESTPIC WHERE tp_idpick = 3"))

            ' The report stub appends each print to stampe\<REPORT>.txt. "rows: 2" shows that its
            ' parameterised WHERE on the three MOVMAG comparisons matched both rows of DDT 8.
            Dim strStampa As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(strDb), "stampe", "BSVEBOLL.txt"))
            Assert.Contains("{MOVMAG.mm_numdoc} = 8 AND {MOVMAG.mm_serie} = 'D' AND {MOVMAG.mm_tipork} = 'B'", strStampa)
            Assert.Contains("rows: 2", strStampa)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Settings for the tests that end with a DDT. QtaLibera lets Riscontra type free quantities.
    ''' </summary>
    Private Shared ReadOnly ConDocumento() As String = {"BSRMPICK|OPZIONI|.|ChiediCreazioneDocumento|-1", "BSRMPICK|OPZIONI|.|StampaDopoCreazioneDoc|-1", QtaLibera}

    ''' <summary>Concludes the picking, confirms the differences and creates a DDT, as the operator does.</summary>
    Private Shared Sub ConcludiConDDT(ByVal frm As FRMRMPICK)
        ' The fixed operator path: options, conclude, confirm the differences, then answer yes to
        ' creating the DDT. It ends on the start panel.
        frm.cmdOpzioni.PerformClick()
        frm.cmdConcludi.PerformClick()
        frm.cmdConfDiff.PerformClick()
        AppDi(frm).Risposte.Enqueue("S")
        frm.cmdCreaDDT.PerformClick()
        Assert.True(frm.pnInizio.Visible)
    End Sub

    <Fact>
    Public Sub SenzaRigheRiscontrateNonSiCreaIlDocumento()
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:=ConDocumento)
        Try
            PrendiPicking(frm, 2)
            ConcludiConDDT(frm)
            ' With no checked row, no TESTMAG header is written and the report stub never creates
            ' the prints folder. The picking still closes with state "C".
            Assert.Equal(0L, Valore(frm, "SELECT COUNT(*) FROM TESTMAG"))
            Assert.False(Directory.Exists(AppDi(frm).StampeDir))
            Assert.Equal("C", Valore(frm, "SELECT MIN(tp_stato) FROM TESTPIC WHERE tp_idpick = 2"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IlDocumentoTogliendoLaGiacenzaSegueLaValutaDelCliente()
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:=ConDocumento)
        Try
            PrendiPicking(frm, 1)
            Riscontra(frm, "A001", "10")
            ConcludiConDDT(frm)
            ' The DDT takes the 10 pieces of A001 out of location A-01-01 of warehouse 1, leaving
            ' 110.
            Assert.Equal(110.0, CDbl(Valore(frm, "SELECT eu_quant FROM ESISTUBI WHERE eu_codart = 'A001' AND eu_magaz = 1 AND eu_ubicaz = 'A-01-01'")))
            'il cliente 1001 e' in valuta estera
            Assert.Contains("program: BSVEBOLL Reports3", File.ReadAllText(Path.Combine(AppDi(frm).StampeDir, "BSVEBOLV.txt")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CompletaSenzaDocumentoChiudeEAggiornaSoloLeNoteSegnate()
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={QtaLibera})
        Try
            PrendiPicking(frm, 1)
            Riscontra(frm, "A001", "4")
            Riscontra(frm, "A004", "1")
            'la nota 2 non va aggiornata al completamento
            frm.cmdInfo.PerformClick()
            frm.cmdEstremi.PerformClick()
            frm.cbEstremi.SelectedValue = "2"
            frm.ckChiusa.Checked = False
            Assert.Equal("N", Valore(frm, "SELECT tp_flchiusa FROM TESTPIC WHERE tp_idpick = 1 AND tp_rigapick = 2"))
            frm.cmdIndEst.PerformClick()
            frm.cmdIndinfo.PerformClick()

            frm.cmdOpzioni.PerformClick()
            frm.cmdConcludi.PerformClick()
            ' Two yeses are queued for the two confirmations that cmdConfDiff raises when
            ' completing without a document.
            AppDi(frm).Risposte.Enqueue("S")
            AppDi(frm).Risposte.Enqueue("S")
            frm.cmdConfDiff.PerformClick()
            Assert.True(frm.pnInizio.Visible)
            ' The completion must warn about the notes that stay open.
            Assert.Contains(AppDi(frm).Messaggi, Function(m) m.StartsWith("Su alcune note di prelievo"))
            Assert.Equal(0L, Valore(frm, "SELECT COUNT(*) FROM TESTMAG"))
            ' A001 takes its checked 4, while A004 keeps 2 even though 1 was checked, matching the
            ' note left unmarked.
            Assert.Equal(4.0, Valore(frm, "SELECT mp_quant FROM MOVPIC WHERE mp_idpick = 1 AND mp_codart = 'A001'"))
            Assert.Equal(2.0, Valore(frm, "SELECT mp_quant FROM MOVPIC WHERE mp_idpick = 1 AND mp_codart = 'A004'"))

            frm.cmdNuovo.PerformClick()
            ' The completed picking must appear neither among the free pickings nor among the open
            ' ones, even with all operators shown.
            Assert.DoesNotContain("1", Colonna(frm.grvNuovo, "tb_codpick"))
            frm.cmdAnnullaNuovo.PerformClick()
            frm.ckTuttiOperat.Checked = True
            frm.cmdApri.PerformClick()
            Assert.DoesNotContain("1", Colonna(frm.grvApri, "xx_codpick"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CompletaRifiutataFinCheIlPaccoDiPickingHaRighe()
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            ' With packing on, the checked A006 row goes to the picking's own pack "-3" rather
            ' than to a real pack.
            PrendiPicking(frm, 3, bImpacchetta:=True)
            Riscontra(frm, "A006", "20")
            Assert.Equal("-3", Valore(frm, "SELECT mp_pacco FROM MOVPIC WHERE mp_idpick = 3 AND mp_codart = 'A006'"))
            frm.cmdOpzioni.PerformClick()
            frm.cmdConcludi.PerformClick()
            AppDi(frm).Risposte.Enqueue("S")
            frm.cmdConfDiff.PerformClick()
            ' Completion is refused while a row remains in that pack, and the picking keeps state
            ' "P".
            Assert.Contains(AppDi(frm).Messaggi, Function(m) m.StartsWith("Tutti gli articoli devono essere spostati"))
            Assert.Equal("P", Valore(frm, "SELECT MIN(tp_stato) FROM TESTPIC WHERE tp_idpick = 3"))

            'spostata la riga in un pacco reale, il picking si completa
            AppDi(frm).EseguiSQL("UPDATE MOVPIC SET mp_pacco = '100' WHERE mp_idpick = 3 AND mp_pacco = '-3'")
            AppDi(frm).Risposte.Clear()
            AppDi(frm).Risposte.Enqueue("S")
            frm.cmdConfDiff.PerformClick()
            Assert.Equal("C", Valore(frm, "SELECT MIN(tp_stato) FROM TESTPIC WHERE tp_idpick = 3"))
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
