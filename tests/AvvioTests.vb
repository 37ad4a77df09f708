''' <summary>Start, settings read on activation and saved on closing, the landscape layout.</summary>
Public Class AvvioTests
    <Fact>
    Public Sub IlPrimoPannelloMostraNuovoApriEsci()
        ' The start panel with Nuovo, Apri and Esci must be the only one shown. AppDiProva records
        ' every error and info dialog in Messaggi, so an empty list means the start raised none.
        Dim frm As FRMRMPICK = Avvia(NuovoDb())
        Try
            Assert.True(frm.pnInizio.Visible)
            Assert.True(frm.cmdNuovo.Visible AndAlso frm.cmdApri.Visible AndAlso frm.cmdEsci.Visible)
            Assert.False(frm.pnPick.Visible)
            Assert.Empty(AppDi(frm).Messaggi)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnImpostazioneCambiaLAttivazione()
        Dim strDb As String = NuovoDb()
        Dim frm As FRMRMPICK = Avvia(strDb)
        ' The default start must hide cmdSpezza in the tools. Settings are read on activation, so
        ' the form is disposed and started again on the same database after the setting row is
        ' inserted.
        PrendiPicking(frm, 1)
        frm.cmdStrum.PerformClick()
        Assert.False(frm.cmdSpezza.Visible)
        frm.Dispose()
        ' Avvia splits the row on "|" into the five SETTINGS values after the empty first column.
        frm = Avvia(strDb, impostazioni:={"BSRMPICK|OPZIONI|.|MostraPulsanteSpezza|-1"})
        Try
            PrendiPicking(frm, 2)
            frm.cmdStrum.PerformClick()
            Assert.True(frm.cmdSpezza.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LaChiusuraSalvaLeSceltePerIlProssimoAvvio()
        Dim strDb As String = NuovoDb()
        Dim frm As FRMRMPICK = Avvia(strDb)
        Assert.True(frm.ckBestFit.Checked)
        Assert.False(frm.ckTuttiPacchi.Checked)
        Assert.False(frm.ckImpacchetta.Checked)
        frm.ckBestFit.Checked = False
        frm.ckTuttiPacchi.Checked = True
        frm.ckImpacchetta.Checked = True
        ' Closing through cmdEsci stores the three choices, so a new form on the same strDb must
        ' show each one inverted from its default.
        frm.cmdEsci.PerformClick()
        Assert.Equal("", String.Join("|", AppDi(frm).Messaggi))
        Assert.True(frm.IsDisposed)
        frm = Avvia(strDb)
        Try
            Assert.False(frm.ckBestFit.Checked)
            Assert.True(frm.ckTuttiPacchi.Checked)
            Assert.True(frm.ckImpacchetta.Checked)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub VersoSchermoOApreIlLayoutOrizzontale()
        ' With this LogisticaVersoSchermo value, the filter panel must leave its bottom dock while
        ' the start panel still opens first.
        Dim frm As FRMRMPICK = Avvia(NuovoDb(), impostazioni:={"OPZIONI|.|.|LogisticaVersoSchermo|O"})
        Try
            Assert.NotEqual(DockStyle.Bottom, frm.pnFiltro.Dock)
            Assert.True(frm.pnInizio.Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
