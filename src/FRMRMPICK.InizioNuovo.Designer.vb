Partial Class FRMRMPICK
    Inherits SytaVan.FRM__CHIL

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Public Overridable Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMPICK))
        Me.pnInizio = New SytaVan.NTSPanel
        Me.cmdEsci = New SytaVan.NTSButton
        Me.cmdApri = New SytaVan.NTSButton
        Me.cmdNuovo = New SytaVan.NTSButton
        Me.lbPicking = New SytaVan.NTSLabel
        Me.pnNuovo = New SytaVan.NTSPanel
        Me.ckImpacchetta = New SytaVan.NTSCheckBox
        Me.cmdDxNuovo = New SytaVan.NTSButton
        Me.cmdSxNuovo = New SytaVan.NTSButton
        Me.cmdGiuNuovo = New SytaVan.NTSButton
        Me.cmdSuNuovo = New SytaVan.NTSButton
        Me.cmdAnnullaNuovo = New SytaVan.NTSButton
        Me.cmdConfermaNuovo = New SytaVan.NTSButton
        Me.lbNuovo = New SytaVan.NTSLabel
        Me.grNuovo = New SytaVan.NTSGrid
        Me.grvNuovo = New SytaVan.NTSGridView
        Me.tb_codpick = New SytaVan.NTSGridColumn
        Me.tb_desvett = New SytaVan.NTSGridColumn
        Me.an_descr1 = New SytaVan.NTSGridColumn
        Me.tm_magaz = New SytaVan.NTSGridColumn
        Me.tp_tiporkp = New SytaVan.NTSGridColumn
        Me.tp_note = New SytaVan.NTSGridColumn
        Me.xx_cap = New SytaVan.NTSGridColumn
        Me.xx_citta = New SytaVan.NTSGridColumn
        Me.dd_coddest = New SytaVan.NTSGridColumn
        Me.dd_nomdest = New SytaVan.NTSGridColumn
        Me.pnApri = New SytaVan.NTSPanel
        Me.ckTuttiOperat = New SytaVan.NTSCheckBox
        Me.cmdDxApri = New SytaVan.NTSButton
        Me.cmdSxApri = New SytaVan.NTSButton
        Me.cmdGiuApri = New SytaVan.NTSButton
        Me.cmdSuApri = New SytaVan.NTSButton
        Me.lbApri = New SytaVan.NTSLabel
        Me.cmdAnnullaApri = New SytaVan.NTSButton
        Me.cmdConfermaApri = New SytaVan.NTSButton
        Me.grApri = New SytaVan.NTSGrid
        Me.grvApri = New SytaVan.NTSGridView
        Me.xx_codpick = New SytaVan.NTSGridColumn
        Me.xx_desvett = New SytaVan.NTSGridColumn
        Me.xx_descr1 = New SytaVan.NTSGridColumn
        Me.tb_opnomest = New SytaVan.NTSGridColumn
        Me.xx_magaz = New SytaVan.NTSGridColumn
        Me.xx_tiporkp = New SytaVan.NTSGridColumn
        Me.xx_note = New SytaVan.NTSGridColumn
        Me.xx_cap1 = New SytaVan.NTSGridColumn
        Me.xx_citta1 = New SytaVan.NTSGridColumn
        Me.xx_coddest = New SytaVan.NTSGridColumn
        Me.xx_nomdest = New SytaVan.NTSGridColumn
        Me.ckStampa = New SytaVan.NTSCheckBox
        Me.pnPick = New SytaVan.NTSPanel
        Me.grPick = New SytaVan.NTSGrid
        Me.grvPick = New SytaVan.NTSGridView
        Me.mp_codart = New SytaVan.NTSGridColumn
        Me.xx_descr = New SytaVan.NTSGridColumn
        Me.mp_fase = New SytaVan.NTSGridColumn
        Me.mp_commeca = New SytaVan.NTSGridColumn
        Me.mp_codalflot = New SytaVan.NTSGridColumn
        Me.mp_matric = New SytaVan.NTSGridColumn
        Me.mp_tctaglia = New SytaVan.NTSGridColumn
        Me.mp_ump = New SytaVan.NTSGridColumn
        Me.mp_quant = New SytaVan.NTSGridColumn
        Me.mp_quantriscr = New SytaVan.NTSGridColumn
        Me.mp_unmis = New SytaVan.NTSGridColumn
        Me.mp_colli = New SytaVan.NTSGridColumn
        Me.mp_colliriscr = New SytaVan.NTSGridColumn
        Me.mp_ubicaz = New SytaVan.NTSGridColumn
        Me.xx_ubica = New SytaVan.NTSGridColumn
        Me.xx_ubicm = New SytaVan.NTSGridColumn
        Me.xx_status = New SytaVan.NTSGridColumn
        Me.xx_codnomc = New SytaVan.NTSGridColumn
        Me.xx_proposta = New SytaVan.NTSGridColumn
        Me.lbFiltro = New SytaVan.NTSLabel
        Me.pnArtico = New SytaVan.NTSPanel
        Me.cmdInfoPacco = New SytaVan.NTSButton
        Me.edArtico = New SytaVan.NTSTextBoxStr
        Me.cbPaccoInUso = New SytaVan.NTSComboBox
        Me.lbPacco = New SytaVan.NTSLabel
        Me.lbArtico = New SytaVan.NTSLabel
        Me.pnMenu = New SytaVan.NTSPanel
        Me.cmdMov = New SytaVan.NTSButton
        Me.cmdInfo = New SytaVan.NTSButton
        Me.cmdStrum = New SytaVan.NTSButton
        Me.cmdOpzioni = New SytaVan.NTSButton
        Me.pnInfo = New SytaVan.NTSPanel
        Me.cmdEtichetArtico = New SytaVan.NTSButton
        Me.cmdDetArtico = New SytaVan.NTSButton
        Me.cmdEstremi = New SytaVan.NTSButton
        Me.cmdIndinfo = New SytaVan.NTSButton
        Me.cmdEsistenza = New SytaVan.NTSButton
        Me.cmdBarcode = New SytaVan.NTSButton
        Me.cmdEsisubic = New SytaVan.NTSButton
        Me.pnStrum = New SytaVan.NTSPanel
        Me.cmdIndstr = New SytaVan.NTSButton
        Me.cmdSpezza = New SytaVan.NTSButton
        Me.cmdModificaQta = New SytaVan.NTSButton
        Me.cmdVistrattato = New SytaVan.NTSButton
        Me.pnMov = New SytaVan.NTSPanel
        Me.cmdIndmov = New SytaVan.NTSButton
        Me.cmdDxPick = New SytaVan.NTSButton
        Me.cmdSuPick = New SytaVan.NTSButton
        Me.cmdGiuPick = New SytaVan.NTSButton
        Me.cmdSxPick = New SytaVan.NTSButton
        Me.pnPacco = New SytaVan.NTSPanel
        Me.cmdOpz = New SytaVan.NTSButton
        Me.pnMenuPacco = New SytaVan.NTSPanel
        Me.cmdMoviPac = New SytaVan.NTSButton
        Me.cmdSpezzaPac = New SytaVan.NTSButton
        Me.cmdCancPac = New SytaVan.NTSButton
        Me.cmdCreaPacco = New SytaVan.NTSButton
        Me.cmdSpostaSu = New SytaVan.NTSButton
        Me.grPacco2 = New SytaVan.NTSGrid
        Me.grvPacco2 = New SytaVan.NTSGridView
        Me.xx_p2codart = New SytaVan.NTSGridColumn
        Me.xx_p2descr = New SytaVan.NTSGridColumn
        Me.xx_p2fase = New SytaVan.NTSGridColumn
        Me.xx_p2commeca = New SytaVan.NTSGridColumn
        Me.xx_p2lotto = New SytaVan.NTSGridColumn
        Me.xx_p2matric = New SytaVan.NTSGridColumn
        Me.xx_p2tctaglia = New SytaVan.NTSGridColumn
        Me.xx_p2ump = New SytaVan.NTSGridColumn
        Me.xx_p2quant = New SytaVan.NTSGridColumn
        Me.xx_p2quantriscr = New SytaVan.NTSGridColumn
        Me.xx_p2unmis = New SytaVan.NTSGridColumn
        Me.xx_p2colli = New SytaVan.NTSGridColumn
        Me.xx_p2colliriscr = New SytaVan.NTSGridColumn
        Me.xx_p2ubicaz = New SytaVan.NTSGridColumn
        Me.xx_p2colore = New SytaVan.NTSGridColumn
        Me.grPacco1 = New SytaVan.NTSGrid
        Me.grvPacco1 = New SytaVan.NTSGridView
        Me.xx_p1codart = New SytaVan.NTSGridColumn
        Me.xx_p1descr = New SytaVan.NTSGridColumn
        Me.xx_p1fase = New SytaVan.NTSGridColumn
        Me.xx_p1commeca = New SytaVan.NTSGridColumn
        Me.xx_p1lotto = New SytaVan.NTSGridColumn
        Me.xx_p1matric = New SytaVan.NTSGridColumn
        Me.xx_p1tctaglia = New SytaVan.NTSGridColumn
        Me.xx_p1ump = New SytaVan.NTSGridColumn
        Me.xx_p1quant = New SytaVan.NTSGridColumn
        Me.xx_p1quantriscr = New SytaVan.NTSGridColumn
        Me.xx_p1unmis = New SytaVan.NTSGridColumn
        Me.xx_p1colli = New SytaVan.NTSGridColumn
        Me.xx_p1colliriscr = New SytaVan.NTSGridColumn
        Me.xx_p1ubicaz = New SytaVan.NTSGridColumn
        Me.xx_p1colore = New SytaVan.NTSGridColumn
        Me.cmdPick = New SytaVan.NTSButton
        Me.cmdSpostaGiu = New SytaVan.NTSButton
        Me.cbPacco2 = New SytaVan.NTSComboBox
        Me.lbPacco2 = New SytaVan.NTSLabel
        Me.cbPacco1 = New SytaVan.NTSComboBox
        Me.lbPacco1 = New SytaVan.NTSLabel
        Me.cmdDxPacco = New SytaVan.NTSButton
        Me.cmdSxPacco = New SytaVan.NTSButton
        Me.cmdGiuPacco = New SytaVan.NTSButton
        Me.cmdSuPacco = New SytaVan.NTSButton
        Me.xx_codpick3 = New SytaVan.NTSGridColumn
        Me.xx_codpick4 = New SytaVan.NTSGridColumn
        Me.xx_codpick5 = New SytaVan.NTSGridColumn
        Me.xx_codpick6 = New SytaVan.NTSGridColumn
        Me.NtsGridColumn9 = New SytaVan.NTSGridColumn
        Me.xx_codpick0 = New SytaVan.NTSGridColumn
        Me.xx_codpick1 = New SytaVan.NTSGridColumn
        Me.xx_codpick2 = New SytaVan.NTSGridColumn
        Me.pnOpz = New SytaVan.NTSPanel
        Me.fmPacco = New SytaVan.NTSGroupBox
        Me.cbInfoPacco = New SytaVan.NTSComboBox
        Me.NtsButton1 = New SytaVan.NTSButton
        Me.edNumPacco = New SytaVan.NTSTextBoxNum
        Me.lbPaccoDescr = New SytaVan.NTSLabel
        Me.lbNumPacco = New SytaVan.NTSLabel
        Me.lbInfoPacco = New SytaVan.NTSLabel
        Me.cbSoloPacco = New SytaVan.NTSComboBox
        Me.fmStampe = New SytaVan.NTSGroupBox
        Me.cmdPack = New SytaVan.NTSButton
        Me.cmdSovraccolli = New SytaVan.NTSButton
        Me.ckTuttiPacchi = New SytaVan.NTSCheckBox
        Me.lbNote = New SytaVan.NTSLabel
        Me.cmdCancella = New SytaVan.NTSButton
        Me.edMemBC = New SytaVan.NTSButton
        Me.ckBestFit = New SytaVan.NTSCheckBox
        Me.cmdIndOpz = New SytaVan.NTSButton
        Me.cmdConcludi = New SytaVan.NTSButton
        Me.cmdSospendi = New SytaVan.NTSButton
        Me.lbPrelievo = New SytaVan.NTSLabel
        Me.pnInformazioni = New SytaVan.NTSPanel
        Me.lbBarcode = New SytaVan.NTSLabel
        Me.lbUbicArt = New SytaVan.NTSLabel
        Me.lbEsistArt = New SytaVan.NTSLabel
        Me.lbArticolo = New SytaVan.NTSLabel
        Me.cmdDxInfo = New SytaVan.NTSButton
        Me.cmdSxInfo = New SytaVan.NTSButton
        Me.cmdSuInfo = New SytaVan.NTSButton
        Me.grInfo = New SytaVan.NTSGrid
        Me.grvInfo = New SytaVan.NTSGridView
        Me.xx_maga = New SytaVan.NTSGridColumn
        Me.xx_ubicaz = New SytaVan.NTSGridColumn
        Me.xx_barcode = New SytaVan.NTSGridColumn
        Me.xx_quant = New SytaVan.NTSGridColumn
        Me.cmdGiuInfo = New SytaVan.NTSButton
        Me.cmdAnnullaInfo = New SytaVan.NTSButton
        Me.pnUbicaz = New SytaVan.NTSPanel
        Me.edUbic = New SytaVan.NTSTextBoxStr
        Me.cmdUbicaz = New SytaVan.NTSButton
        Me.lbUbic = New SytaVan.NTSLabel
        Me.pnMatr = New SytaVan.NTSPanel
        Me.edMatr = New SytaVan.NTSTextBoxStr
        Me.cmdMatr = New SytaVan.NTSButton
        Me.lbMatr = New SytaVan.NTSLabel
        Me.pnComm = New SytaVan.NTSPanel
        Me.edComm = New SytaVan.NTSTextBoxNum
        Me.cmdComm = New SytaVan.NTSButton
        Me.lbComm = New SytaVan.NTSLabel
        Me.pnLotto = New SytaVan.NTSPanel
        Me.edLotto = New SytaVan.NTSTextBoxStr
        Me.cmdLotto = New SytaVan.NTSButton
        Me.lbLotto = New SytaVan.NTSLabel
        Me.pnTagl = New SytaVan.NTSPanel
        Me.cmdTaglok = New SytaVan.NTSButton
        Me.cbTagl = New SytaVan.NTSComboBox
        Me.cmdTagl = New SytaVan.NTSButton
        Me.lbTagl = New SytaVan.NTSLabel
        Me.pnFase = New SytaVan.NTSPanel
        Me.cmdFaseok = New SytaVan.NTSButton
        Me.cbFase = New SytaVan.NTSComboBox
        Me.cmdFase = New SytaVan.NTSButton
        Me.lbFase = New SytaVan.NTSLabel
        Me.pnQta = New SytaVan.NTSPanel
        Me.edMLotto = New SytaVan.NTSTextBoxStr
        Me.cmdLottoQta = New SytaVan.NTSButton
        Me.cmdCancQta = New SytaVan.NTSButton
        Me.edQta = New SytaVan.NTSTextBoxNum
        Me.lbLottoQta = New SytaVan.NTSLabel
        Me.cmdIndQta = New SytaVan.NTSButton
        Me.pnEstremi = New SytaVan.NTSPanel
        Me.lbChiusa = New SytaVan.NTSLabel
        Me.edColli = New SytaVan.NTSTextBoxNum
        Me.edLordo = New SytaVan.NTSTextBoxNum
        Me.edNetto = New SytaVan.NTSTextBoxNum
        Me.lbLordo = New SytaVan.NTSLabel
        Me.lbColli = New SytaVan.NTSLabel
        Me.lbNetto = New SytaVan.NTSLabel
        Me.cmdGrigliaEstremi = New SytaVan.NTSButton
        Me.lbEstremi = New SytaVan.NTSLabel
        Me.ckChiusa = New SytaVan.NTSCheckBox
        Me.cbEstremi = New SytaVan.NTSComboBox
        Me.cmdCancAspetto = New SytaVan.NTSButton
        Me.edAspetto = New SytaVan.NTSTextBoxStr
        Me.lbAspetto = New SytaVan.NTSLabel
        Me.grEstremi = New SytaVan.NTSGrid
        Me.grvEstremi = New SytaVan.NTSGridView
        Me.xx_codart = New SytaVan.NTSGridColumn
        Me.xx_fase = New SytaVan.NTSGridColumn
        Me.xx_commeca = New SytaVan.NTSGridColumn
        Me.xx_lotto = New SytaVan.NTSGridColumn
        Me.xx_matric = New SytaVan.NTSGridColumn
        Me.xx_tctaglia = New SytaVan.NTSGridColumn
        Me.xx_ump = New SytaVan.NTSGridColumn
        Me.xx_qta = New SytaVan.NTSGridColumn
        Me.xx_quantriscr = New SytaVan.NTSGridColumn
        Me.xx_unmis = New SytaVan.NTSGridColumn
        Me.xx_colli = New SytaVan.NTSGridColumn
        Me.xx_colliriscr = New SytaVan.NTSGridColumn
        Me.xx_ubic = New SytaVan.NTSGridColumn
        Me.xx_colore = New SytaVan.NTSGridColumn
        Me.cmdDxEst = New SytaVan.NTSButton
        Me.cmdSxEst = New SytaVan.NTSButton
        Me.cmdSuEst = New SytaVan.NTSButton
        Me.cmdGiuest = New SytaVan.NTSButton
        Me.cmdIndEst = New SytaVan.NTSButton
        Me.NtsGridColumn1 = New SytaVan.NTSGridColumn
        Me.NtsGridColumn2 = New SytaVan.NTSGridColumn
        Me.NtsGridColumn3 = New SytaVan.NTSGridColumn
        Me.NtsGridColumn4 = New SytaVan.NTSGridColumn
        Me.pnDiff = New SytaVan.NTSPanel
        Me.grDiff = New SytaVan.NTSGrid
        Me.grvDiff = New SytaVan.NTSGridView
        Me.xx_dcodart = New SytaVan.NTSGridColumn
        Me.xx_ddesart = New SytaVan.NTSGridColumn
        Me.xx_dfase = New SytaVan.NTSGridColumn
        Me.xx_dcommeca = New SytaVan.NTSGridColumn
        Me.xx_dlotto = New SytaVan.NTSGridColumn
        Me.xx_dmatric = New SytaVan.NTSGridColumn
        Me.xx_dtctaglia = New SytaVan.NTSGridColumn
        Me.xx_dump = New SytaVan.NTSGridColumn
        Me.xx_dquant = New SytaVan.NTSGridColumn
        Me.xx_dquantriscr = New SytaVan.NTSGridColumn
        Me.cmdDxDiff = New SytaVan.NTSButton
        Me.cmdSxDiff = New SytaVan.NTSButton
        Me.cmdGiuDiff = New SytaVan.NTSButton
        Me.cmdSuDiff = New SytaVan.NTSButton
        Me.cmdAnnDiff = New SytaVan.NTSButton
        Me.cmdConfDiff = New SytaVan.NTSButton
        Me.lbDiff = New SytaVan.NTSLabel
        Me.pnMoviPacco = New SytaVan.NTSPanel
        Me.cmdIndMovPac = New SytaVan.NTSButton
        Me.pnFiltro = New SytaVan.NTSPanel
        Me.cbFiltro = New SytaVan.NTSComboBox
        Me.cmdIndFiltro = New SytaVan.NTSButton
        Me.pnCreaDoc = New SytaVan.NTSPanel
        Me.cmdAnnullaCrea = New SytaVan.NTSButton
        Me.cmdNoCrea = New SytaVan.NTSButton
        Me.cmdCreaFattura = New SytaVan.NTSButton
        Me.cmdCreaCorriesp = New SytaVan.NTSButton
        Me.cmdCreaDDT = New SytaVan.NTSButton
        Me.lbCreaDoc = New SytaVan.NTSLabel
        Me.pnFineRiscontro = New SytaVan.NTSPanel
        Me.edRiscontrata = New SytaVan.NTSTextBoxNum
        Me.edDaPrelevare = New SytaVan.NTSTextBoxNum
        Me.lbPrelevato = New SytaVan.NTSLabel
        Me.lbDaPrelevare = New SytaVan.NTSLabel
        Me.lbPrelArtDescr = New SytaVan.NTSLabel
        Me.lbPrelArticolo = New SytaVan.NTSLabel
        Me.cmdModifica = New SytaVan.NTSButton
        Me.cmdConferma = New SytaVan.NTSButton
        Me.pnPreFineRiscontro = New SytaVan.NTSPanel
        Me.lbPreFineLottoAlf = New SytaVan.NTSLabel
        Me.lbPreFineLotto = New SytaVan.NTSLabel
        Me.edPreFineRisc = New SytaVan.NTSTextBoxNum
        Me.edPreFineDaPrel = New SytaVan.NTSTextBoxNum
        Me.lbQtaRiscon = New SytaVan.NTSLabel
        Me.lbQtaDaPrele = New SytaVan.NTSLabel
        Me.lbPreFineDesArt = New SytaVan.NTSLabel
        Me.lbPreFineArt = New SytaVan.NTSLabel
        Me.cmdPreFineAnnulla = New SytaVan.NTSButton
        Me.cmdPreFineOk = New SytaVan.NTSButton
        CType(Me.pnInizio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnInizio.SuspendLayout()
        CType(Me.pnNuovo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnNuovo.SuspendLayout()
        CType(Me.ckImpacchetta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grNuovo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvNuovo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnApri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnApri.SuspendLayout()
        CType(Me.ckTuttiOperat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grApri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvApri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnPick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnPick.SuspendLayout()
        CType(Me.grPick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvPick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnArtico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnArtico.SuspendLayout()
        CType(Me.edArtico.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPaccoInUso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMenu.SuspendLayout()
        CType(Me.pnInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnInfo.SuspendLayout()
        CType(Me.pnStrum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStrum.SuspendLayout()
        CType(Me.pnMov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMov.SuspendLayout()
        CType(Me.pnPacco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnPacco.SuspendLayout()
        CType(Me.pnMenuPacco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMenuPacco.SuspendLayout()
        CType(Me.grPacco2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvPacco2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grPacco1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvPacco1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPacco2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPacco1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnOpz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnOpz.SuspendLayout()
        CType(Me.fmPacco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmPacco.SuspendLayout()
        CType(Me.cbInfoPacco.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNumPacco.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSoloPacco.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmStampe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmStampe.SuspendLayout()
        CType(Me.ckTuttiPacchi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckBestFit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnInformazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnInformazioni.SuspendLayout()
        CType(Me.grInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnUbicaz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnUbicaz.SuspendLayout()
        CType(Me.edUbic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMatr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMatr.SuspendLayout()
        CType(Me.edMatr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnComm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnComm.SuspendLayout()
        CType(Me.edComm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnLotto.SuspendLayout()
        CType(Me.edLotto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnTagl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTagl.SuspendLayout()
        CType(Me.cbTagl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnFase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFase.SuspendLayout()
        CType(Me.cbFase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnQta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnQta.SuspendLayout()
        CType(Me.edMLotto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edQta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnEstremi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnEstremi.SuspendLayout()
        CType(Me.edColli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edLordo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNetto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckChiusa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEstremi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAspetto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grEstremi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvEstremi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnDiff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnDiff.SuspendLayout()
        CType(Me.grDiff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDiff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMoviPacco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMoviPacco.SuspendLayout()
        CType(Me.pnFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFiltro.SuspendLayout()
        CType(Me.cbFiltro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnCreaDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCreaDoc.SuspendLayout()
        CType(Me.pnFineRiscontro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFineRiscontro.SuspendLayout()
        CType(Me.edRiscontrata.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDaPrelevare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnPreFineRiscontro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnPreFineRiscontro.SuspendLayout()
        CType(Me.edPreFineRisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edPreFineDaPrel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmPopup
        '
        Me.frmPopup.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.frmPopup.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.frmPopup.Appearance.Options.UseBackColor = True
        Me.frmPopup.Appearance.Options.UseImage = True
        Me.frmPopup.Location = New System.Drawing.Point(0, 22)
        '
        'frmAuto
        '
        Me.frmAuto.Appearance.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.frmAuto.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.frmAuto.Appearance.Options.UseBackColor = True
        Me.frmAuto.Appearance.Options.UseImage = True
        '
        'pnInizio
        '
        Me.pnInizio.AllowDrop = True
        Me.pnInizio.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnInizio.Appearance.Options.UseBackColor = True
        Me.pnInizio.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnInizio.Controls.Add(Me.cmdEsci)
        Me.pnInizio.Controls.Add(Me.cmdApri)
        Me.pnInizio.Controls.Add(Me.cmdNuovo)
        Me.pnInizio.Controls.Add(Me.lbPicking)
        Me.pnInizio.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnInizio.Location = New System.Drawing.Point(0, 0)
        Me.pnInizio.Name = "pnInizio"
        Me.pnInizio.NTSActiveTrasparency = True
        Me.pnInizio.Size = New System.Drawing.Size(240, 270)
        Me.pnInizio.TabIndex = 21
        Me.pnInizio.Text = "Inizio"
        Me.pnInizio.Visible = False
        '
        'cmdEsci
        '
        Me.cmdEsci.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageText = ""
        Me.cmdEsci.Location = New System.Drawing.Point(80, 227)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.NTSContextMenu = Nothing
        Me.cmdEsci.Size = New System.Drawing.Size(80, 40)
        Me.cmdEsci.TabIndex = 3
        Me.cmdEsci.Text = "Esci"
        '
        'cmdApri
        '
        Me.cmdApri.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdApri.Image = CType(resources.GetObject("cmdApri.Image"), System.Drawing.Image)
        Me.cmdApri.ImageText = ""
        Me.cmdApri.Location = New System.Drawing.Point(135, 91)
        Me.cmdApri.Name = "cmdApri"
        Me.cmdApri.NTSContextMenu = Nothing
        Me.cmdApri.Size = New System.Drawing.Size(80, 40)
        Me.cmdApri.TabIndex = 2
        Me.cmdApri.Text = "Apri"
        '
        'cmdNuovo
        '
        Me.cmdNuovo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdNuovo.Image = CType(resources.GetObject("cmdNuovo.Image"), System.Drawing.Image)
        Me.cmdNuovo.ImageText = ""
        Me.cmdNuovo.Location = New System.Drawing.Point(25, 91)
        Me.cmdNuovo.Name = "cmdNuovo"
        Me.cmdNuovo.NTSContextMenu = Nothing
        Me.cmdNuovo.Size = New System.Drawing.Size(80, 40)
        Me.cmdNuovo.TabIndex = 1
        Me.cmdNuovo.Text = "Nuovo"
        '
        'lbPicking
        '
        Me.lbPicking.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbPicking.AutoSize = True
        Me.lbPicking.BackColor = System.Drawing.Color.Transparent
        Me.lbPicking.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPicking.Location = New System.Drawing.Point(76, 28)
        Me.lbPicking.Name = "lbPicking"
        Me.lbPicking.NTSDbField = ""
        Me.lbPicking.Size = New System.Drawing.Size(88, 25)
        Me.lbPicking.TabIndex = 0
        Me.lbPicking.Text = "Picking"
        Me.lbPicking.Tooltip = ""
        Me.lbPicking.UseMnemonic = False
        '
        'pnNuovo
        '
        Me.pnNuovo.AllowDrop = True
        Me.pnNuovo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnNuovo.Appearance.Options.UseBackColor = True
        Me.pnNuovo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnNuovo.Controls.Add(Me.ckImpacchetta)
        Me.pnNuovo.Controls.Add(Me.cmdDxNuovo)
        Me.pnNuovo.Controls.Add(Me.cmdSxNuovo)
        Me.pnNuovo.Controls.Add(Me.cmdGiuNuovo)
        Me.pnNuovo.Controls.Add(Me.cmdSuNuovo)
        Me.pnNuovo.Controls.Add(Me.cmdAnnullaNuovo)
        Me.pnNuovo.Controls.Add(Me.cmdConfermaNuovo)
        Me.pnNuovo.Controls.Add(Me.lbNuovo)
        Me.pnNuovo.Controls.Add(Me.grNuovo)
        Me.pnNuovo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnNuovo.Location = New System.Drawing.Point(244, 0)
        Me.pnNuovo.Name = "pnNuovo"
        Me.pnNuovo.NTSActiveTrasparency = True
        Me.pnNuovo.Size = New System.Drawing.Size(240, 270)
        Me.pnNuovo.TabIndex = 22
        Me.pnNuovo.Text = "NtsPanel1"
        Me.pnNuovo.Visible = False
        '
        'ckImpacchetta
        '
        Me.ckImpacchetta.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckImpacchetta.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckImpacchetta.Location = New System.Drawing.Point(72, 226)
        Me.ckImpacchetta.Name = "ckImpacchetta"
        Me.ckImpacchetta.NTSCheckValue = "S"
        Me.ckImpacchetta.NTSUnCheckValue = "N"
        Me.ckImpacchetta.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckImpacchetta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckImpacchetta.Properties.Appearance.Options.UseBackColor = True
        Me.ckImpacchetta.Properties.Appearance.Options.UseFont = True
        Me.ckImpacchetta.Properties.Appearance.Options.UseTextOptions = True
        Me.ckImpacchetta.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ckImpacchetta.Properties.AutoHeight = False
        Me.ckImpacchetta.Properties.Caption = "Impacchetta dopo picking"
        Me.ckImpacchetta.Size = New System.Drawing.Size(96, 43)
        Me.ckImpacchetta.TabIndex = 32
        '
        'cmdDxNuovo
        '
        Me.cmdDxNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDxNuovo.Appearance.Options.UseTextOptions = True
        Me.cmdDxNuovo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdDxNuovo.Image = CType(resources.GetObject("cmdDxNuovo.Image"), System.Drawing.Image)
        Me.cmdDxNuovo.ImageText = ""
        Me.cmdDxNuovo.Location = New System.Drawing.Point(197, 185)
        Me.cmdDxNuovo.Name = "cmdDxNuovo"
        Me.cmdDxNuovo.NTSContextMenu = Nothing
        Me.cmdDxNuovo.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxNuovo.TabIndex = 29
        '
        'cmdSxNuovo
        '
        Me.cmdSxNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSxNuovo.Appearance.Options.UseTextOptions = True
        Me.cmdSxNuovo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdSxNuovo.Image = CType(resources.GetObject("cmdSxNuovo.Image"), System.Drawing.Image)
        Me.cmdSxNuovo.ImageText = ""
        Me.cmdSxNuovo.Location = New System.Drawing.Point(156, 185)
        Me.cmdSxNuovo.Name = "cmdSxNuovo"
        Me.cmdSxNuovo.NTSContextMenu = Nothing
        Me.cmdSxNuovo.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxNuovo.TabIndex = 28
        '
        'cmdGiuNuovo
        '
        Me.cmdGiuNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGiuNuovo.Appearance.Options.UseTextOptions = True
        Me.cmdGiuNuovo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdGiuNuovo.Image = CType(resources.GetObject("cmdGiuNuovo.Image"), System.Drawing.Image)
        Me.cmdGiuNuovo.ImageText = ""
        Me.cmdGiuNuovo.Location = New System.Drawing.Point(44, 185)
        Me.cmdGiuNuovo.Name = "cmdGiuNuovo"
        Me.cmdGiuNuovo.NTSContextMenu = Nothing
        Me.cmdGiuNuovo.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuNuovo.TabIndex = 27
        '
        'cmdSuNuovo
        '
        Me.cmdSuNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSuNuovo.Appearance.Options.UseTextOptions = True
        Me.cmdSuNuovo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdSuNuovo.Image = CType(resources.GetObject("cmdSuNuovo.Image"), System.Drawing.Image)
        Me.cmdSuNuovo.ImageText = ""
        Me.cmdSuNuovo.Location = New System.Drawing.Point(3, 185)
        Me.cmdSuNuovo.Name = "cmdSuNuovo"
        Me.cmdSuNuovo.NTSContextMenu = Nothing
        Me.cmdSuNuovo.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuNuovo.TabIndex = 4
        '
        'cmdAnnullaNuovo
        '
        Me.cmdAnnullaNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnullaNuovo.Image = CType(resources.GetObject("cmdAnnullaNuovo.Image"), System.Drawing.Image)
        Me.cmdAnnullaNuovo.ImageText = ""
        Me.cmdAnnullaNuovo.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnullaNuovo.Name = "cmdAnnullaNuovo"
        Me.cmdAnnullaNuovo.NTSContextMenu = Nothing
        Me.cmdAnnullaNuovo.Size = New System.Drawing.Size(70, 40)
        Me.cmdAnnullaNuovo.TabIndex = 26
        '
        'cmdConfermaNuovo
        '
        Me.cmdConfermaNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfermaNuovo.Image = CType(resources.GetObject("cmdConfermaNuovo.Image"), System.Drawing.Image)
        Me.cmdConfermaNuovo.ImageText = ""
        Me.cmdConfermaNuovo.Location = New System.Drawing.Point(167, 227)
        Me.cmdConfermaNuovo.Name = "cmdConfermaNuovo"
        Me.cmdConfermaNuovo.NTSContextMenu = Nothing
        Me.cmdConfermaNuovo.Size = New System.Drawing.Size(70, 40)
        Me.cmdConfermaNuovo.TabIndex = 4
        '
        'lbNuovo
        '
        Me.lbNuovo.AutoSize = True
        Me.lbNuovo.BackColor = System.Drawing.Color.Transparent
        Me.lbNuovo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNuovo.Location = New System.Drawing.Point(4, 4)
        Me.lbNuovo.Name = "lbNuovo"
        Me.lbNuovo.NTSDbField = ""
        Me.lbNuovo.Size = New System.Drawing.Size(102, 16)
        Me.lbNuovo.TabIndex = 25
        Me.lbNuovo.Text = "Note di prelievo:"
        Me.lbNuovo.Tooltip = ""
        Me.lbNuovo.UseMnemonic = False
        '
        'grNuovo
        '
        Me.grNuovo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grNuovo.EmbeddedNavigator.Name = ""
        Me.grNuovo.Location = New System.Drawing.Point(3, 22)
        Me.grNuovo.MainView = Me.grvNuovo
        Me.grNuovo.Name = "grNuovo"
        Me.grNuovo.Size = New System.Drawing.Size(234, 162)
        Me.grNuovo.TabIndex = 24
        Me.grNuovo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvNuovo})
        '
        'grvNuovo
        '
        Me.grvNuovo.ActiveFilterEnabled = False
        Me.grvNuovo.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.tb_codpick, Me.tb_desvett, Me.an_descr1, Me.tm_magaz, Me.tp_tiporkp, Me.tp_note, Me.xx_cap, Me.xx_citta, Me.dd_coddest, Me.dd_nomdest})
        Me.grvNuovo.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvNuovo.Enabled = False
        Me.grvNuovo.GridControl = Me.grNuovo
        Me.grvNuovo.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvNuovo.MinRowHeight = 14
        Me.grvNuovo.Name = "grvNuovo"
        Me.grvNuovo.NTSAllowDelete = True
        Me.grvNuovo.NTSAllowInsert = True
        Me.grvNuovo.NTSAllowUpdate = True
        Me.grvNuovo.NTSMenuContext = Nothing
        Me.grvNuovo.OptionsBehavior.Editable = False
        Me.grvNuovo.OptionsCustomization.AllowRowSizing = True
        Me.grvNuovo.OptionsFilter.AllowFilterEditor = False
        Me.grvNuovo.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvNuovo.OptionsNavigation.UseTabKey = False
        Me.grvNuovo.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvNuovo.OptionsView.ColumnAutoWidth = False
        Me.grvNuovo.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvNuovo.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvNuovo.OptionsView.ShowGroupPanel = False
        Me.grvNuovo.OptionsView.ShowIndicator = False
        Me.grvNuovo.RowHeight = 14
        '
        'tb_codpick
        '
        Me.tb_codpick.AppearanceCell.Options.UseBackColor = True
        Me.tb_codpick.AppearanceCell.Options.UseTextOptions = True
        Me.tb_codpick.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tb_codpick.Caption = "ID"
        Me.tb_codpick.Enabled = True
        Me.tb_codpick.FieldName = "tb_codpick"
        Me.tb_codpick.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tb_codpick.Name = "tb_codpick"
        Me.tb_codpick.NTSRepositoryComboBox = Nothing
        Me.tb_codpick.NTSRepositoryItemCheck = Nothing
        Me.tb_codpick.NTSRepositoryItemMemo = Nothing
        Me.tb_codpick.NTSRepositoryItemText = Nothing
        Me.tb_codpick.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tb_codpick.OptionsFilter.AllowFilter = False
        Me.tb_codpick.Visible = True
        Me.tb_codpick.VisibleIndex = 0
        Me.tb_codpick.Width = 60
        '
        'tb_desvett
        '
        Me.tb_desvett.AppearanceCell.Options.UseBackColor = True
        Me.tb_desvett.AppearanceCell.Options.UseTextOptions = True
        Me.tb_desvett.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tb_desvett.Caption = "Vett"
        Me.tb_desvett.Enabled = True
        Me.tb_desvett.FieldName = "tb_desvett"
        Me.tb_desvett.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tb_desvett.Name = "tb_desvett"
        Me.tb_desvett.NTSRepositoryComboBox = Nothing
        Me.tb_desvett.NTSRepositoryItemCheck = Nothing
        Me.tb_desvett.NTSRepositoryItemMemo = Nothing
        Me.tb_desvett.NTSRepositoryItemText = Nothing
        Me.tb_desvett.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tb_desvett.OptionsFilter.AllowFilter = False
        Me.tb_desvett.Visible = True
        Me.tb_desvett.VisibleIndex = 1
        Me.tb_desvett.Width = 47
        '
        'an_descr1
        '
        Me.an_descr1.AppearanceCell.Options.UseBackColor = True
        Me.an_descr1.AppearanceCell.Options.UseTextOptions = True
        Me.an_descr1.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.an_descr1.Caption = "Conto"
        Me.an_descr1.Enabled = True
        Me.an_descr1.FieldName = "an_descr1"
        Me.an_descr1.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.an_descr1.Name = "an_descr1"
        Me.an_descr1.NTSRepositoryComboBox = Nothing
        Me.an_descr1.NTSRepositoryItemCheck = Nothing
        Me.an_descr1.NTSRepositoryItemMemo = Nothing
        Me.an_descr1.NTSRepositoryItemText = Nothing
        Me.an_descr1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.an_descr1.OptionsFilter.AllowFilter = False
        Me.an_descr1.Visible = True
        Me.an_descr1.VisibleIndex = 2
        Me.an_descr1.Width = 54
        '
        'tm_magaz
        '
        Me.tm_magaz.AppearanceCell.Options.UseBackColor = True
        Me.tm_magaz.AppearanceCell.Options.UseTextOptions = True
        Me.tm_magaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tm_magaz.Caption = "Mag"
        Me.tm_magaz.Enabled = True
        Me.tm_magaz.FieldName = "tm_magaz"
        Me.tm_magaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_magaz.Name = "tm_magaz"
        Me.tm_magaz.NTSRepositoryComboBox = Nothing
        Me.tm_magaz.NTSRepositoryItemCheck = Nothing
        Me.tm_magaz.NTSRepositoryItemMemo = Nothing
        Me.tm_magaz.NTSRepositoryItemText = Nothing
        Me.tm_magaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_magaz.OptionsFilter.AllowFilter = False
        Me.tm_magaz.Visible = True
        Me.tm_magaz.VisibleIndex = 3
        Me.tm_magaz.Width = 60
        '
        'tp_tiporkp
        '
        Me.tp_tiporkp.AppearanceCell.Options.UseBackColor = True
        Me.tp_tiporkp.AppearanceCell.Options.UseTextOptions = True
        Me.tp_tiporkp.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tp_tiporkp.Caption = "Tipo"
        Me.tp_tiporkp.Enabled = True
        Me.tp_tiporkp.FieldName = "tp_tiporkp"
        Me.tp_tiporkp.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tp_tiporkp.Name = "tp_tiporkp"
        Me.tp_tiporkp.NTSRepositoryComboBox = Nothing
        Me.tp_tiporkp.NTSRepositoryItemCheck = Nothing
        Me.tp_tiporkp.NTSRepositoryItemMemo = Nothing
        Me.tp_tiporkp.NTSRepositoryItemText = Nothing
        Me.tp_tiporkp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tp_tiporkp.OptionsFilter.AllowFilter = False
        Me.tp_tiporkp.Visible = True
        Me.tp_tiporkp.VisibleIndex = 4
        Me.tp_tiporkp.Width = 60
        '
        'tp_note
        '
        Me.tp_note.AppearanceCell.Options.UseBackColor = True
        Me.tp_note.AppearanceCell.Options.UseTextOptions = True
        Me.tp_note.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tp_note.Caption = "Note"
        Me.tp_note.Enabled = True
        Me.tp_note.FieldName = "tp_note"
        Me.tp_note.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tp_note.Name = "tp_note"
        Me.tp_note.NTSRepositoryComboBox = Nothing
        Me.tp_note.NTSRepositoryItemCheck = Nothing
        Me.tp_note.NTSRepositoryItemMemo = Nothing
        Me.tp_note.NTSRepositoryItemText = Nothing
        Me.tp_note.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tp_note.OptionsFilter.AllowFilter = False
        Me.tp_note.Visible = True
        Me.tp_note.VisibleIndex = 5
        Me.tp_note.Width = 80
        '
        'xx_cap
        '
        Me.xx_cap.AppearanceCell.Options.UseBackColor = True
        Me.xx_cap.AppearanceCell.Options.UseTextOptions = True
        Me.xx_cap.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_cap.Caption = "Cap"
        Me.xx_cap.Enabled = True
        Me.xx_cap.FieldName = "xx_cap"
        Me.xx_cap.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_cap.Name = "xx_cap"
        Me.xx_cap.NTSRepositoryComboBox = Nothing
        Me.xx_cap.NTSRepositoryItemCheck = Nothing
        Me.xx_cap.NTSRepositoryItemMemo = Nothing
        Me.xx_cap.NTSRepositoryItemText = Nothing
        Me.xx_cap.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_cap.OptionsFilter.AllowFilter = False
        Me.xx_cap.Visible = True
        Me.xx_cap.VisibleIndex = 6
        Me.xx_cap.Width = 54
        '
        'xx_citta
        '
        Me.xx_citta.AppearanceCell.Options.UseBackColor = True
        Me.xx_citta.AppearanceCell.Options.UseTextOptions = True
        Me.xx_citta.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_citta.Caption = "Città"
        Me.xx_citta.Enabled = True
        Me.xx_citta.FieldName = "xx_citta"
        Me.xx_citta.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_citta.Name = "xx_citta"
        Me.xx_citta.NTSRepositoryComboBox = Nothing
        Me.xx_citta.NTSRepositoryItemCheck = Nothing
        Me.xx_citta.NTSRepositoryItemMemo = Nothing
        Me.xx_citta.NTSRepositoryItemText = Nothing
        Me.xx_citta.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_citta.OptionsFilter.AllowFilter = False
        Me.xx_citta.Visible = True
        Me.xx_citta.VisibleIndex = 7
        Me.xx_citta.Width = 54
        '
        'dd_coddest
        '
        Me.dd_coddest.AppearanceCell.Options.UseBackColor = True
        Me.dd_coddest.AppearanceCell.Options.UseTextOptions = True
        Me.InitializeComponentApriPick()
        Me.InitializeComponentMenuPacco()
        Me.InitializeComponentGrigliePacchi()
        Me.InitializeComponentPulsantiPacchiOpzioni()
        Me.InitializeComponentPannelliRiscontro()
        Me.InitializeComponentPannelloEstremi()
        Me.InitializeComponentDifferenzeCreaDoc()
        Me.InitializeComponentFineRiscontro()
    End Sub

End Class
