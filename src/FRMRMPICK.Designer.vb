Partial Class FRMRMPICK
    Inherits FRM__CHIL

#Region "Windows Form Designer generated code"
    Public WithEvents cbPaccoInUso As SytaVan.NTSComboBox
    Public WithEvents pnMenu As SytaVan.NTSPanel
    Public WithEvents cmdMov As SytaVan.NTSButton
    Public WithEvents cmdInfo As SytaVan.NTSButton
    Public WithEvents cmdStrum As SytaVan.NTSButton
    Public WithEvents cmdOpzioni As SytaVan.NTSButton
    Public WithEvents pnArtico As SytaVan.NTSPanel
    Public WithEvents edArtico As SytaVan.NTSTextBoxStr
    Public WithEvents pnInfo As SytaVan.NTSPanel
    Public WithEvents cmdIndinfo As SytaVan.NTSButton
    Public WithEvents cmdEsistenza As SytaVan.NTSButton
    Public WithEvents cmdBarcode As SytaVan.NTSButton
    Public WithEvents cmdEsisubic As SytaVan.NTSButton
    Public WithEvents pnStrum As SytaVan.NTSPanel
    Public WithEvents cmdIndstr As SytaVan.NTSButton
    Public WithEvents cmdSpezza As SytaVan.NTSButton
    Public WithEvents cmdModificaQta As SytaVan.NTSButton
    Public WithEvents cmdVistrattato As SytaVan.NTSButton
    Public WithEvents pnMov As SytaVan.NTSPanel
    Public WithEvents cmdIndmov As SytaVan.NTSButton
    Public WithEvents cmdDxPick As SytaVan.NTSButton
    Public WithEvents cmdSuPick As SytaVan.NTSButton
    Public WithEvents cmdGiuPick As SytaVan.NTSButton
    Public WithEvents cmdSxPick As SytaVan.NTSButton
    Public WithEvents pnPacco As SytaVan.NTSPanel
    Public WithEvents cbPacco2 As SytaVan.NTSComboBox
    Public WithEvents lbPacco2 As SytaVan.NTSLabel
    Public WithEvents cbPacco1 As SytaVan.NTSComboBox
    Public WithEvents xx_codpick3 As SytaVan.NTSGridColumn
    Public WithEvents xx_codpick4 As SytaVan.NTSGridColumn
    Public WithEvents xx_codpick5 As SytaVan.NTSGridColumn
    Public WithEvents xx_codpick6 As SytaVan.NTSGridColumn
    Public WithEvents lbPacco1 As SytaVan.NTSLabel
    Public WithEvents cmdGiuPacco As SytaVan.NTSButton
    Public WithEvents cmdSuPacco As SytaVan.NTSButton
    Public WithEvents cmdCreaPacco As SytaVan.NTSButton
    Public WithEvents NtsGridColumn9 As SytaVan.NTSGridColumn
    Public WithEvents xx_codpick0 As SytaVan.NTSGridColumn
    Public WithEvents xx_codpick1 As SytaVan.NTSGridColumn
    Public WithEvents xx_codpick2 As SytaVan.NTSGridColumn
    Public WithEvents cmdSpostaGiu As SytaVan.NTSButton
    Public WithEvents cmdPick As SytaVan.NTSButton
    Public WithEvents pnOpz As SytaVan.NTSPanel
    Public WithEvents cmdIndOpz As SytaVan.NTSButton
    Public WithEvents cmdConcludi As SytaVan.NTSButton
    Public WithEvents cmdSospendi As SytaVan.NTSButton
    Public WithEvents ckBestFit As SytaVan.NTSCheckBox
    Public WithEvents lbPrelievo As SytaVan.NTSLabel
    Public WithEvents edMemBC As SytaVan.NTSButton
    Public WithEvents cmdDxNuovo As SytaVan.NTSButton
    Public WithEvents cmdSxNuovo As SytaVan.NTSButton
#End Region
End Class
