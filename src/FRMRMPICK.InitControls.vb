#Region " Imports "

Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports BERMPICK.CLE__CLDP
Imports BERMPICK.CLE__CNFG
Imports BERMPICK.CLE__CNFG.OP__CNFG

#End Region

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

#Region " InitControls "

    ''' <summary>
    ''' Applies captions, formats, lengths and ranges to every grid column and input field on the
    ''' picking screen, then locks the grids against row changes. Errors are reported rather than
    ''' thrown.
    ''' </summary>
    Public Overridable Sub InitControls()
        ' Receives the text returned by CLN__STD.GestError in the outer Catch. It is only set when
        ' a step after the icon block throws, and this method does not read it again.
        Dim strErr As String
        ' Read once from the menu settings and then copied to the eight grid views below, so the
        ' indicator column of every grid on the screen follows the same single setting.
        Dim bShowIndicator As Boolean

        ' Opened with False here and closed with True at the end, so the whole configuration runs
        ' between the two calls.
        InitControlsBeginEndInit(Me, False)
        ' The icon block has its own inner Try, so only exceptions raised by the captions,
        ' formats, limits, grid locks or script hook reach the Catch at the end of this outer
        ' block.
        Try
            'TOOLBAR MENU COMMANDS: ICONS
            Try
                ' Icons load in their own Try with an empty Catch. The first missing or unreadable
                ' file leaves that button and every button after it without an icon, but the
                ' captions, formats and grid locks below are still applied. Image.FromFile keeps
                ' each file locked while its image is alive.
                cmdNuovo.Image = Image.FromFile(oApp.ChildImageDir + "\new.gif")
                ' Each path is oApp.ChildImageDir followed by a backslash and a file name. For
                ' example, a directory value of Img gives Img\open.gif, so the directory value
                ' must not already end in a separator.
                cmdApri.Image = Image.FromFile(oApp.ChildImageDir + "\open.gif")
                cmdEsci.Image = Image.FromFile(oApp.ChildImageDir + "\exit.gif")
                cmdCancQta.Image = Image.FromFile(oApp.ChildImageDir + "\rubber.gif")
                ' Each Image.FromFile call reads the file again and creates its own Image, even
                ' when the name repeats. Here cmdCancQta and cmdCancAspetto each get a separate
                ' copy of rubber.gif.
                cmdCancAspetto.Image = Image.FromFile(oApp.ChildImageDir + "\rubber.gif")
                ' prev.gif is loaded eleven times, from cmdAnnullaNuovo down to cmdIndEst. All of
                ' these back and cancel buttons share one look, but no Image object is shared
                ' between them.
                cmdAnnullaNuovo.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdAnnullaApri.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdAnnullaInfo.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdAnnDiff.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdIndQta.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdIndMovPac.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdIndstr.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdIndmov.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdIndinfo.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdIndOpz.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                cmdIndEst.Image = Image.FromFile(oApp.ChildImageDir + "\prev.gif")
                ' next.gif goes to four buttons: cmdConfDiff, cmdConfermaApri, cmdConfermaNuovo
                ' and cmdOpzioni.
                cmdConfDiff.Image = Image.FromFile(oApp.ChildImageDir + "\next.gif")
                cmdConfermaApri.Image = Image.FromFile(oApp.ChildImageDir + "\next.gif")
                cmdConfermaNuovo.Image = Image.FromFile(oApp.ChildImageDir + "\next.gif")
                cmdOpzioni.Image = Image.FromFile(oApp.ChildImageDir + "\next.gif")
                ' The arrow icons follow a fixed pattern. Each of the seven panel suffixes (Nuovo,
                ' Apri, Diff, Info, Pick, Pacco, Est) gets an up, down, right and left button, so
                ' 28 arrow images are loaded. A new panel needs four more lines here to match.
                cmdSuNuovo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_up.gif")
                cmdSuApri.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_up.gif")
                cmdSuDiff.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_up.gif")
                cmdSuInfo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_up.gif")
                cmdSuPick.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_up.gif")
                cmdSuPacco.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_up.gif")
                cmdSuEst.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_up.gif")
                cmdGiuNuovo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_down.gif")
                cmdGiuApri.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_down.gif")
                cmdGiuDiff.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_down.gif")
                cmdGiuInfo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_down.gif")
                cmdGiuPick.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_down.gif")
                cmdGiuPacco.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_down.gif")
                cmdGiuest.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_down.gif")
                cmdDxNuovo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_right.gif")
                cmdDxApri.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_right.gif")
                cmdDxDiff.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_right.gif")
                cmdDxInfo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_right.gif")
                cmdDxPick.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_right.gif")
                cmdDxPacco.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_right.gif")
                cmdDxEst.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_right.gif")
                cmdSxNuovo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_left.gif")
                cmdSxApri.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_left.gif")
                cmdSxDiff.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_left.gif")
                cmdSxInfo.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_left.gif")
                cmdSxPick.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_left.gif")
                cmdSxPacco.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_left.gif")
                cmdSxEst.Image = Image.FromFile(oApp.ChildImageDir + "\arrow_left.gif")
                ' restore.gif goes to six buttons whose names match the input fields configured
                ' further down: edUbic, edMatr, edComm, edLotto, cbTagl and cbFase.
                cmdUbicaz.Image = Image.FromFile(oApp.ChildImageDir + "\restore.gif")
                cmdMatr.Image = Image.FromFile(oApp.ChildImageDir + "\restore.gif")
                cmdComm.Image = Image.FromFile(oApp.ChildImageDir + "\restore.gif")
                cmdLotto.Image = Image.FromFile(oApp.ChildImageDir + "\restore.gif")
                cmdTagl.Image = Image.FromFile(oApp.ChildImageDir + "\restore.gif")
                ' This is the last load in the inner Try, so a failure here costs only this one
                ' button its icon.
                cmdFase.Image = Image.FromFile(oApp.ChildImageDir + "\restore.gif")
            Catch ex As Exception
            End Try

            ' Impostazioni 
            ckBestFit.NTSSetParam(oMenu, oApp.Tr(Me, 128818488408591178, "Dimensione automatica col."), "S", "N")
            ' One setting drives the indicator column of all eight grids. The default "0" converts
            ' to False, so the indicator is hidden unless the setting is present.
            bShowIndicator = CBool(oMenu.GetSettingBus("BSRMMENU", "OPZIONI", ".", "MostraBarraSinistraGriglie", "0", " ", "0"))
            ' These eight assignments cover every grid view configured in this method. A new grid
            ' view needs its own line here to follow the setting.
            grvNuovo.OptionsView.ShowIndicator = bShowIndicator
            grvApri.OptionsView.ShowIndicator = bShowIndicator
            grvPick.OptionsView.ShowIndicator = bShowIndicator
            grvInfo.OptionsView.ShowIndicator = bShowIndicator
            grvEstremi.OptionsView.ShowIndicator = bShowIndicator
            grvDiff.OptionsView.ShowIndicator = bShowIndicator
            grvPacco2.OptionsView.ShowIndicator = bShowIndicator
            grvPacco1.OptionsView.ShowIndicator = bShowIndicator

            'GRID NUOVO 
            grvNuovo.NTSSetParam(oMenu, oApp.Tr(Me, 128825344723564446, "Nuovo"))
            'DATI
            tb_codpick.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128826141256323816, "ID"), "0", 9, 0, 999999999)
            ' Text columns that pass length 0 with True recur throughout this method for
            ' descriptive fields. Code-like columns such as mp_unmis instead pass an explicit
            ' length with False.
            tb_desvett.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128826376820679212, "Vett"), 0, True)
            an_descr1.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128826376820836274, "Conto"), 0, True)
            ' The warehouse fields use "0", 4, 0, 9999: four digits, and 9999 is the largest
            ' four-digit value, so the length and the maximum agree. The ID field above follows
            ' the same rule with 9 and 999999999.
            tm_magaz.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128834845240002537, "Mag"), "0", 4, 0, 9999)
            tp_tiporkp.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128995692085674333, "Tipo"), 0, True)
            tp_note.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128995692085830623, "Note"), 0, True)
            xx_cap.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129193339736618882, "Cap"), 0, True)
            xx_citta.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129193339736775137, "Città"), 0, True)
            ' The destination code uses the same nine-digit pattern as tb_codpick: format "0",
            ' length 9, range 0 to 999999999.
            dd_coddest.NTSSetParamNUM(oMenu, oApp.Tr(Me, 129193339736931392, "Dest."), "0", 9, 0, 999999999)
            dd_nomdest.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129193339737087647, "Desc. Dest."), 0, True)

            'GRID APRI
            grvApri.NTSSetParam(oMenu, oApp.Tr(Me, 128825344718095556, "Apri"))
            'DATI
            xx_codpick.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128826141253823592, "ID"), "0", 9, 0, 999999999)
            ' The Apri grid repeats the Nuovo column set under xx_ names, with the same captions,
            ' lengths and ranges field by field. Keeping the two grids in step means editing both
            ' blocks.
            xx_desvett.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128826141253979856, "Vett"), 0, True)
            xx_descr1.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128826141254136120, "Conto"), 0, True)
            ' tb_opnomest is the one column the Apri grid has that the Nuovo block does not
            ' configure.
            tb_opnomest.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128826141254292384, "Nome"), 0, True)
            xx_magaz.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128831566192152663, "Mag"), "0", 4, 0, 9999)
            xx_tiporkp.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128995693218933123, "Tipo"), 0, True)
            xx_note.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128995693219089413, "Note"), 0, True)
            ' The suffix 1 on xx_cap1 and xx_citta1 keeps these fields apart from Nuovo's xx_cap
            ' and xx_citta. All columns are fields of the same form class, so their names must be
            ' unique.
            xx_cap1.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129193343138717726, "Cap"), 0, True)
            xx_citta1.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129193343151999146, "Città"), 0, True)
            xx_coddest.NTSSetParamNUM(oMenu, oApp.Tr(Me, 129193343170436882, "Dest."), "0", 9, 0, 999999999)
            xx_nomdest.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129193343160436754, "Desc. Dest."), 0, True)

            'GRID PICK
            grvPick.NTSSetParam(oMenu, oApp.Tr(Me, 128825344714657968, "Picking"))
            'DATI
            mp_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828985230238327, "Art."), CLN__STD.CodartMaxLen, False)
            ' Phase uses the four-digit pattern (0 to 9999) and the order field below uses the
            ' nine-digit one. The Estremi, Diff, Pacco2 and Pacco1 grids all repeat these same two
            ' limits.
            mp_fase.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985230394580, "Fase"), "0", 4, 0, 9999)
            mp_commeca.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985230550833, "Comm."), "0", 9, 0, 999999999)
            ' Units of measure take 3 characters with False, here and in the Estremi grid's
            ' xx_unmis and xx_ump. The Diff and package grids pass 0 with True for their unit
            ' columns instead.
            mp_unmis.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828985230863339, "U.M."), 3, False)
            ' Quantity and package-count columns take their format from oApp.FormatQta with width
            ' 15, and no range is passed.
            mp_colli.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985231019592, "Colli"), oApp.FormatQta, 15)
            ' Each quantity and package-count column in the picking grid passes oApp.FormatQta and
            ' width 15. Changing the application quantity format therefore changes all four of
            ' these columns together.
            mp_quant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985231175845, "Qta"), oApp.FormatQta, 15)
            mp_colliriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985231332098, "Colli risc"), oApp.FormatQta, 15)
            mp_quantriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985231488351, "Qta risc"), oApp.FormatQta, 15)
            mp_ump.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828985231644604, "UMP"), 3, False)
            ' Serial numbers are 30 characters wide. This matches xx_matric in the Estremi grid
            ' and the edMatr input field.
            mp_matric.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828985231800857, "Matric"), 30, True)
            mp_tctaglia.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828985231957110, "Taglia"), 5, False)
            ' The location column is 18 characters wide, the same as xx_ubic in Estremi and the
            ' edUbic input field.
            mp_ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828985232113363, "Ubic"), 18, False)
            xx_status.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128831566195434039, "Colore"), 0, True)
            xx_ubica.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129201122818770203, "Ubic. Proposta"), 0, True)
            xx_ubicm.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129201122818926455, "Ubic. N.P. "), 0, True)
            ' xx_proposta uses the quantity format but width 9, not the 15 used by the quantity
            ' columns around it.
            xx_proposta.NTSSetParamNUM(oMenu, oApp.Tr(Me, 129653919509109521, "Percorso"), oApp.FormatQta, 9)
            xx_descr.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129201122819238959, "Desc."), 0, True)
            ' The lot column in this grid is 18 characters with False. The lot columns of the
            ' Estremi, Diff and package grids, and the edLotto and edMLotto fields, all pass 50.
            mp_codalflot.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129653920453225540, "Lotto"), 18, False)
            xx_codnomc.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129653920453694239, "Cod. nom. combinata"), 0, True)
            ' The picking grid is given the backcolor_row column, which is not used by the other
            ' grids.
            grvPick.AddColumnBackColor("backcolor_row")

            'GRID INFO
            grvInfo.NTSSetParam(oMenu, oApp.Tr(Me, 128828985233675893, "Inforamzioni"))
            'DATI 
            xx_maga.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985233832146, "Mag."), "0", 4, 0, 9999)
            ' The info grid's location column passes 0 with True, unlike the fixed 18 used for
            ' mp_ubicaz in the picking grid.
            xx_ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828985233988399, "Ubic."), 0, True)
            ' The info quantity follows the same FormatQta and width 15 rule as the picking
            ' quantities.
            xx_quant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828985234300905, "Qtà"), oApp.FormatQta, 15)
            xx_barcode.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828987667472621, "Barcode"), 0, True)

            'GRID ESTREMI
            grvEstremi.NTSSetParam(oMenu, oApp.Tr(Me, 128832268275752015, "Estremi"))
            'DATI 
            xx_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268257001775, "Art."), CLN__STD.CodartMaxLen, False)
            ' The Estremi grid repeats the picking grid's article, phase, order, unit, quantity,
            ' serial, size and location settings with the same widths. Its lot column, xx_lotto,
            ' is the exception.
            xx_fase.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128832268243564103, "Fase"), "0", 4, 0, 9999)
            xx_commeca.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128832268233251471, "Comm."), "0", 9, 0, 999999999)
            ' The lot here is 50 wide with True, where the picking grid's mp_codalflot is 18 wide
            ' with False.
            xx_lotto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268217626271, "Lotto"), 50, True)
            xx_unmis.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268201844819, "U.M."), 3, False)
            xx_colli.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128832268191375935, "Colli"), oApp.FormatQta, 15)
            xx_qta.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128832268180125791, "Qta"), oApp.FormatQta, 15)
            xx_colliriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128832268168563143, "Colli risc"), oApp.FormatQta, 15)
            xx_quantriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128832268159188023, "Qta risc"), oApp.FormatQta, 15)
            xx_ump.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268149969155, "UMP"), 3, False)
            xx_matric.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268139969027, "Matric"), 30, True)
            xx_tctaglia.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268128562631, "Taglia"), 5, False)
            xx_ubic.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268114968707, "Ubic"), 18, False)
            ' Like xx_status in the picking grid, the colour column is a free-length text column
            ' (0, True).
            xx_colore.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128832268097468483, "Colore"), 0, True)

            'GRID DIFFERENZE
            grvDiff.NTSSetParam(oMenu, oApp.Tr(Me, 128834817023796611, "Differenze"))
            'DATI 
            xx_dcodart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128834817023952865, "Art."), 0, True)
            ' The differences grid keeps the phase and order limits. It passes 0 with True for the
            ' article, unit, serial and size columns that the picking grid sizes explicitly.
            xx_dfase.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128834817024109119, "Fase"), "0", 4, 0, 9999)
            xx_dcommeca.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128834817024265373, "Comm."), "0", 9, 0, 999999999)
            xx_dlotto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128834817024421627, "Lotto"), 50, True)
            ' The differences quantities still use oApp.FormatQta. Only the two package grids
            ' switch to a fixed format.
            xx_dquant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128834817024577881, "Qta"), oApp.FormatQta, 15)
            xx_dquantriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128834817024734135, "Risc"), oApp.FormatQta, 15)
            xx_dump.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128834817024890389, "UMP"), 0, True)
            xx_dmatric.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128834817025046643, "Matric"), 0, True)
            xx_dtctaglia.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128834817025202897, "Taglia"), 0, True)

            'GRID PACCO2 
            grvPacco2.NTSSetParam(oMenu, oApp.Tr(Me, 128825344693876186, "Pacco 2"))
            'DATI
            xx_p2codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539400280114, "Art."), 0, True)
            ' The Pacco2 block and the Pacco1 block below configure the same set of columns,
            ' differing only in the p2/p1 prefix.
            xx_p2fase.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539400436368, "Fase"), "0", 4, 0, 9999)
            xx_p2commeca.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539400592622, "Comm."), "0", 9, 0, 999999999)
            xx_p2lotto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539400748876, "Lotto"), 50, True)
            xx_p2matric.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539400905130, "Matric"), 0, True)
            xx_p2tctaglia.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539401061384, "Taglia"), 0, True)
            xx_p2ump.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539401217638, "UMP"), 0, True)

            ' The package grids use a fixed "#,##0.00" instead of oApp.FormatQta, so they always
            ' show two decimals with grouping whatever the application format is. For example,
            ' 1234.5 shows as 1,234.50, using the current culture's separators.
            xx_p2quant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539401373892, "Qta"), "#,##0.00", 15)
            ' Every quantity and package-count column in both package grids gets the same fixed
            ' format and width 15.
            xx_p2quantriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539401530146, "Qta risc"), "#,##0.00", 15)
            xx_p2unmis.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539401686400, "U.M."), 0, True)
            xx_p2colli.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539401842654, "Colli"), "#,##0.00", 15)
            xx_p2colliriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539401998908, "Colli risc"), "#,##0.00", 15)
            xx_p2ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539402155162, "Ubic"), 0, True)
            xx_p2colore.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539402311416, "Colore"), 0, True)
            ' The description columns of the two package grids are both free-length text.
            xx_p2descr.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129201122821426487, "Descr."), 0, True)

            'GRID PACCO1 
            grvPacco1.NTSSetParam(oMenu, oApp.Tr(Me, 128825344707314030, "Pacco 1"))
            'DATI
            xx_p1codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539402936432, "Art."), 0, True)
            ' Pacco1 mirrors Pacco2 line for line, so an edit to one package grid normally has a
            ' twin in the other block.
            xx_p1fase.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539403092686, "Fase"), "0", 4, 0, 9999)
            xx_p1commeca.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539403248940, "Comm."), "0", 9, 0, 999999999)
            xx_p1lotto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539403405194, "Lotto"), 50)
            xx_p1matric.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539403561448, "Matric"), 0, True)
            xx_p1tctaglia.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539403717702, "Taglia"), 0, True)
            xx_p1ump.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539403873956, "UMP"), 0, True)

            ' These are the same fixed two-decimal format and width as the Pacco2 quantities.
            xx_p1quant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539404030210, "Qta"), "#,##0.00", 15)
            xx_p1quantriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539404186464, "Qta risc"), "#,##0.00", 15)
            xx_p1unmis.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539404342718, "U.M."), 0, True)
            xx_p1colli.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539404498972, "Colli"), "#,##0.00", 15)
            xx_p1colliriscr.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128844539404655226, "Colli risc"), "#,##0.00", 15)
            xx_p1ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539404811480, "Ubic"), 0, True)
            xx_p1colore.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128844539404967734, "Colore"), 0, True)
            xx_p1descr.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129201122824239023, "Descr."), 0, True)

            ' PANNELLO PACCO DETTAGLIO
            cbPacco2.NTSSetParam(oApp.Tr(Me, 128825344726689526, "Pacco 2"))
            ' The cb combo boxes in this method are all set up with a translated caption only,
            ' without oMenu, unlike the ed and ck controls.
            cbPacco1.NTSSetParam(oApp.Tr(Me, 128825344727002034, "Pacco 1"))

            ' The barcode/article field passes length 0, like the free-length text columns in the
            ' grids.
            edArtico.NTSSetParam(oMenu, oApp.Tr(Me, 128825344730908384, "Barcode/Articolo"), 0)

            ' PANNELLO TUTTI I PACCHI
            cbPaccoInUso.NTSSetParam(oApp.Tr(Me, 128825344731064638, "Pacco in uso"))
            ' Every ck check box in this method passes "S" and "N" as its two values after the
            ' caption.
            ckTuttiOperat.NTSSetParam(oMenu, oApp.Tr(Me, 128826141264137016, "Mostra tutti gli operatori"), "S", "N")

            ' PANNELLO QTA TROVATA-DA PRELEVARE - ASPETTO
            edQta.NTSSetParam(oMenu, oApp.Tr(Me, 128831566229497847, "Quantità"), oApp.FormatQta, 15, 0, 999999999999999D)
            ' The lengths of edUbic (18) and edMatr (30) equal the mp_ubicaz and mp_matric columns
            ' of the picking grid.
            edUbic.NTSSetParam(oMenu, oApp.Tr(Me, 128831566233873015, "Ubicazione"), 18)
            edMatr.NTSSetParam(oMenu, oApp.Tr(Me, 128831566234185527, "Matricola"), 30)
            ' The order input uses the same nine-digit pattern as the Comm. grid columns, so a
            ' value entered here fits those columns.
            edComm.NTSSetParam(oMenu, oApp.Tr(Me, 128831566234498039, "Commessa"), "0", 9, 0, 999999999)
            ' Lot input is 50 characters, the same as the lot columns of the Estremi, Diff and
            ' package grids.
            edLotto.NTSSetParam(oMenu, oApp.Tr(Me, 128831566234810551, "Lotto"), 50)
            cbTagl.NTSSetParam(oApp.Tr(Me, 128831566235279319, "Taglia"))
            cbFase.NTSSetParam(oApp.Tr(Me, 128831566235748087, "Fase"))
            ' ckChiusa uses the same "S"/"N" pair as the other check boxes.
            ckChiusa.NTSSetParam(oMenu, oApp.Tr(Me, 128832428863949107, "Chiusa"), "S", "N")
            cbEstremi.NTSSetParam(oApp.Tr(Me, 128832428864105379, "Estremi"))
            ' Weights use the application quantity format with 9 digits, and the limit 999999999
            ' matches that length.
            edNetto.NTSSetParam(oMenu, oApp.Tr(Me, 128832428864417923, "Peso netto"), oApp.FormatQta, 9, 0, 999999999)
            edAspetto.NTSSetParam(oMenu, oApp.Tr(Me, 128832428864574195, "Peso netto"), 30)
            edLordo.NTSSetParam(oMenu, oApp.Tr(Me, 128832428864730467, "Peso Lordo"), oApp.FormatQta, 9, 0, 999999999)
            ' The package-count input uses the integer format "0" with nine digits. The grid
            ' package-count columns use a quantity format instead.
            edColli.NTSSetParam(oMenu, oApp.Tr(Me, 128832428865043011, "Colli"), "0", 9, 0, 999999999)

            ' cbSoloPacco gets only a caption, like the other combo boxes.
            cbSoloPacco.NTSSetParam(oApp.Tr(Me, 128841687593932402, "Solo pacco"))
            ckTuttiPacchi.NTSSetParam(oMenu, oApp.Tr(Me, 128841687594088660, "Solo pacco"), "S", "N")
            ' edMLotto is 50 characters, the same as edLotto.
            edMLotto.NTSSetParam(oMenu, oApp.Tr(Me, 128844368981545000, "Lotto"), 50)

            ' PANNELLO IMPACCHETTA
            ckImpacchetta.NTSSetParam(oMenu, oApp.Tr(Me, 128995692153973063, "Impacchetta"), "S", "N")

            ' PANNELLO OPZIONI
            cbFiltro.NTSSetParam(oApp.Tr(Me, 128995693277073003, "Filtro"))
            ' cbInfoPacco's caption is set first. The edit style on the next line is then applied
            ' on top of that setup.
            cbInfoPacco.NTSSetParam(oApp.Tr(Me, 129201122863302023, "Info pacco"))
            ' TextEditStyles.Standard lets the user type into the text box as well as use its
            ' buttons.
            cbInfoPacco.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard

            '  INFO PACCO
            edNumPacco.NTSSetParam(oMenu, oApp.Tr(Me, 129201122863614527, "Numero pacco"), "0", 4, 0, 9999)

            ' PANNELLO RIEPILOGO PREFINE
            edDaPrelevare.NTSSetParam(oMenu, oApp.Tr(Me, 129882880556730145, "Da prelevare"), oApp.FormatQta, 9, 0, 9999999999D)
            ' The D suffix makes the limit a Decimal literal, as with edQta's 999999999999999D,
            ' whose fifteen nines match its width of 15.
            edRiscontrata.NTSSetParam(oMenu, oApp.Tr(Me, 129882881099205841, "Riscontrata"), oApp.FormatQta, 9, 0, 9999999999D)
            ' The pre-end pair repeats the format, width and range of the two summary fields
            ' above.
            edPreFineDaPrel.NTSSetParam(oMenu, oApp.Tr(Me, 129953761398737239, "Da prelevare"), oApp.FormatQta, 9, 0, 9999999999D)
            edPreFineRisc.NTSSetParam(oMenu, oApp.Tr(Me, 129953761406549939, "Riscontrata"), oApp.FormatQta, 9, 0, 9999999999D)

            ' Disabilita l'inserimento e l'eliminazione di righe nelle griglie
            grvNuovo.NTSAllowInsert = False
            ' Nuovo and Apri only lose insert and delete. NTSAllowUpdate is left as it was, unlike
            ' the six grids below.
            grvNuovo.NTSAllowDelete = False
            grvApri.NTSAllowInsert = False
            grvApri.NTSAllowDelete = False
            ' The picking, info, extremes, differences and both package grids are read-only. All
            ' three of insert, delete and update are turned off.
            grvPick.NTSAllowInsert = False
            ' If one of these lines is skipped because an earlier step threw, that grid keeps the
            ' insert, delete and update permissions it had before this method ran.
            grvPick.NTSAllowDelete = False
            grvPick.NTSAllowUpdate = False
            grvInfo.NTSAllowInsert = False
            grvInfo.NTSAllowDelete = False
            grvInfo.NTSAllowUpdate = False
            grvEstremi.NTSAllowInsert = False
            grvEstremi.NTSAllowDelete = False
            grvEstremi.NTSAllowUpdate = False
            grvDiff.NTSAllowInsert = False
            grvDiff.NTSAllowDelete = False
            grvDiff.NTSAllowUpdate = False
            grvPacco1.NTSAllowInsert = False
            grvPacco1.NTSAllowDelete = False
            grvPacco1.NTSAllowUpdate = False
            grvPacco2.NTSAllowInsert = False
            grvPacco2.NTSAllowDelete = False
            grvPacco2.NTSAllowUpdate = False

            ' Only these four grids highlight the focused row. Pick, Info, Estremi and Diff keep
            ' whatever the designer set.
            grvApri.OptionsSelection.EnableAppearanceFocusedRow = True
            grvNuovo.OptionsSelection.EnableAppearanceFocusedRow = True
            grvPacco1.OptionsSelection.EnableAppearanceFocusedRow = True
            grvPacco2.OptionsSelection.EnableAppearanceFocusedRow = True

            ' The script hook runs last, after every default above, so nothing this method sets
            ' can overwrite what the script changes.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            ' Any exception outside the icon block skips every later step in this Try, including
            ' the grid locks and the script hook. Whatever ran before the failure stays applied,
            ' and the error goes to GestError.
            strErr = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        ' This call is outside the Try, so it runs whether setup succeeds or fails. It closes the
        ' begin/end pair opened with False at the start of the method, and the two must stay
        ' paired.
        InitControlsBeginEndInit(Me, True)
    End Sub

#End Region

End Class
