Partial Class FRMRMPICK
    Inherits SytaVan.FRM__CHIL

    Public WithEvents ckTuttiOperat As SytaVan.NTSCheckBox

    Public WithEvents cmdDxApri As SytaVan.NTSButton

    Public WithEvents cmdSxApri As SytaVan.NTSButton

    Public WithEvents pnInformazioni As SytaVan.NTSPanel

    Public WithEvents lbArticolo As SytaVan.NTSLabel

    Public WithEvents cmdDxInfo As SytaVan.NTSButton

    Public WithEvents cmdSxInfo As SytaVan.NTSButton

    Public WithEvents cmdSuInfo As SytaVan.NTSButton

    Public WithEvents grInfo As SytaVan.NTSGrid

    Public WithEvents grvInfo As SytaVan.NTSGridView

    Public WithEvents xx_maga As SytaVan.NTSGridColumn

    Public WithEvents xx_ubicaz As SytaVan.NTSGridColumn

    Public WithEvents xx_barcode As SytaVan.NTSGridColumn

    Public WithEvents xx_quant As SytaVan.NTSGridColumn

    Public WithEvents cmdGiuInfo As SytaVan.NTSButton

    Public WithEvents cmdAnnullaInfo As SytaVan.NTSButton

    Public WithEvents pnUbicaz As SytaVan.NTSPanel

    Public WithEvents edUbic As SytaVan.NTSTextBoxStr

    Public WithEvents cmdUbicaz As SytaVan.NTSButton

    Public WithEvents lbUbic As SytaVan.NTSLabel

    Public WithEvents pnMatr As SytaVan.NTSPanel

    Public WithEvents edMatr As SytaVan.NTSTextBoxStr

    Public WithEvents cmdMatr As SytaVan.NTSButton

    Public WithEvents lbMatr As SytaVan.NTSLabel

    Public WithEvents pnComm As SytaVan.NTSPanel

    Public WithEvents edComm As SytaVan.NTSTextBoxNum

    Public WithEvents cmdComm As SytaVan.NTSButton

    Public WithEvents lbComm As SytaVan.NTSLabel

    Public WithEvents pnLotto As SytaVan.NTSPanel

    Public WithEvents edLotto As SytaVan.NTSTextBoxStr

    Public WithEvents cmdLotto As SytaVan.NTSButton

    Public WithEvents lbLotto As SytaVan.NTSLabel

    Public WithEvents pnTagl As SytaVan.NTSPanel

    Public WithEvents cmdTaglok As SytaVan.NTSButton

    Public WithEvents cbTagl As SytaVan.NTSComboBox

    Public WithEvents cmdTagl As SytaVan.NTSButton

    Public WithEvents lbTagl As SytaVan.NTSLabel

    Public WithEvents pnFase As SytaVan.NTSPanel

    Public WithEvents cmdFaseok As SytaVan.NTSButton

    Public WithEvents cbFase As SytaVan.NTSComboBox

    Public WithEvents cmdFase As SytaVan.NTSButton

    Public WithEvents lbFase As SytaVan.NTSLabel

    Public WithEvents lbArtico As SytaVan.NTSLabel

    Public WithEvents cmdDxPacco As SytaVan.NTSButton

    Public WithEvents cmdSxPacco As SytaVan.NTSButton

    Public WithEvents pnQta As SytaVan.NTSPanel

    Public WithEvents cmdIndQta As SytaVan.NTSButton

    Public WithEvents edQta As SytaVan.NTSTextBoxNum

    Public WithEvents lbLottoQta As SytaVan.NTSLabel

    Public WithEvents cmdEstremi As SytaVan.NTSButton

    Public WithEvents pnEstremi As SytaVan.NTSPanel

    Public WithEvents cmdDxEst As SytaVan.NTSButton

    Public WithEvents cmdSxEst As SytaVan.NTSButton

    Public WithEvents cmdSuEst As SytaVan.NTSButton

    Public WithEvents NtsGridColumn1 As SytaVan.NTSGridColumn

    Public WithEvents NtsGridColumn2 As SytaVan.NTSGridColumn

End Class
