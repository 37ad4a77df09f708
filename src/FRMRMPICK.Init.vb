' Prepares the picking form when it is opened. Init stores the menu, application and call
' parameters and picks the working company. It then builds either the vertical or the horizontal
' layout, enlarges grid fonts on smartphones, and creates and initializes the entity held in
' oClePick, returning False if any step fails. The controls and oClePick only exist after Init has
' run, so it must come before any other use of the form. The read-only Moduli properties expose
' values kept in their _P backing fields.
Imports SytaVan.CLN__STD
Imports System.Data.SqlClient
Imports SytaVan.CLE__CLDP

Partial Public Class FRMRMPICK
    Inherits FRM__CHIL

    'Dll libreria delle chiamate 

    Public WithEvents cmdNoCrea As SytaVan.NTSButton
    Public WithEvents cmdCreaFattura As SytaVan.NTSButton
    Public WithEvents cmdCreaCorriesp As SytaVan.NTSButton
    Public WithEvents cmdCreaDDT As SytaVan.NTSButton
    Public WithEvents pnPreFineRiscontro As SytaVan.NTSPanel
    Public WithEvents lbPreFineLotto As SytaVan.NTSLabel
    Public WithEvents edPreFineRisc As SytaVan.NTSTextBoxNum
    Public WithEvents edPreFineDaPrel As SytaVan.NTSTextBoxNum
    Public WithEvents lbQtaRiscon As SytaVan.NTSLabel
    Public WithEvents lbQtaDaPrele As SytaVan.NTSLabel
    Public WithEvents lbPreFineDesArt As SytaVan.NTSLabel
    Public WithEvents lbPreFineArt As SytaVan.NTSLabel
    Public WithEvents cmdPreFineAnnulla As SytaVan.NTSButton
    Public WithEvents cmdPreFineOk As SytaVan.NTSButton
    Public WithEvents lbPreFineLottoAlf As SytaVan.NTSLabel
    Public WithEvents xx_codnomc As SytaVan.NTSGridColumn
    Public WithEvents xx_proposta As SytaVan.NTSGridColumn
    Public WithEvents pnFineRiscontro As SytaVan.NTSPanel
    Public WithEvents lbPrelevato As SytaVan.NTSLabel
    Public WithEvents lbDaPrelevare As SytaVan.NTSLabel
    Public WithEvents lbPrelArtDescr As SytaVan.NTSLabel
    Public WithEvents lbPrelArticolo As SytaVan.NTSLabel
    Public WithEvents cmdModifica As SytaVan.NTSButton
    Public WithEvents cmdConferma As SytaVan.NTSButton
    Public WithEvents edRiscontrata As SytaVan.NTSTextBoxNum
    Public WithEvents edDaPrelevare As SytaVan.NTSTextBoxNum
    Public WithEvents xx_ddesart As SytaVan.NTSGridColumn
    Public WithEvents pnAll As SytaVan.NTSPanel
    Public WithEvents NtsLabel1 As SytaVan.NTSLabel
    Public WithEvents NtsLabel2 As SytaVan.NTSLabel

    ''' <summary>
    ''' Returns True only when the layout is built and the entity is both created and initialized.
    ''' The caller must check the result, because on failure oClePick may be missing or not
    ''' initialized.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, _
                         ByRef Param As CLE__CLDP, _
                Optional ByVal Ditta As String = "", _
                         Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        ' oApp is taken from the menu, so every later use of oApp depends on this assignment
        ' coming first.
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param

        ' An explicit Ditta overrides the application's current company. An empty argument, which
        ' is also the default, falls back to oApp.Ditta.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""

        ' The multiplier is set only for the IsBis smartphone case. Otherwise it keeps whatever
        ' value it already had.
        If IsBis() AndAlso oApp.SO_IS_SMARTPHONE Then
            dMoltiplicatoreInterfaccia = 2.5D
        End If

        strVersoSchermo = oMenu.GetSettingBus("OPZIONI", ".", ".", "LogisticaVersoSchermo", " ", ".", " ")

        ' Only "V" and "O" are taken literally. Any other setting, including an unset one, falls
        ' to Case Else, which picks a layout by device type and writes the chosen letter back.
        ' After this block strVersoSchermo is always "V" or "O".
        Select Case strVersoSchermo
            Case "V"
                Me.InitializeComponent()

            Case "O"
                Me.InitializeComponentOrizzontale()

            Case Else
                ' V legacy - O bis tavoletta
                If oApp.SO_IS_SMARTPHONE Then
                    Me.InitializeComponentOrizzontale()
                    strVersoSchermo = "O"
                Else
                    Me.InitializeComponent()
                    strVersoSchermo = "V"
                End If

        End Select

        ' Font scaling uses the same condition as the multiplier above, so fonts are never scaled
        ' by a value that was not set here. The layout must already be initialized, since the
        ' grids are created by InitializeComponent or InitializeComponentOrizzontale.
        If IsBis() AndAlso oApp.SO_IS_SMARTPHONE Then
            bTouchModeManual = True

            AdeguaFontSmartphone(Me)

            'Font per il  pick
            With grvPick.Appearance
                ' Each grid's row and header fonts are rebuilt with the same family and style but
                ' a larger size. For example, a 9 point row font times 2.5 becomes 22.5 points.
                .Row.Font = New Font(.Row.Font.FontFamily, .Row.Font.Size * dMoltiplicatoreInterfaccia, .Row.Font.Style)
                .HeaderPanel.Font = New Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * dMoltiplicatoreInterfaccia, .HeaderPanel.Font.Style)
            End With

            'Font del listino
            With grvInfo.Appearance
                .Row.Font = New Font(.Row.Font.FontFamily, .Row.Font.Size * dMoltiplicatoreInterfaccia, .Row.Font.Style)
                .HeaderPanel.Font = New Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * dMoltiplicatoreInterfaccia, .HeaderPanel.Font.Style)
            End With

            'Font primo pannello
            With grvNuovo.Appearance
                .Row.Font = New Font(.Row.Font.FontFamily, .Row.Font.Size * dMoltiplicatoreInterfaccia, .Row.Font.Style)
                .HeaderPanel.Font = New Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * dMoltiplicatoreInterfaccia, .HeaderPanel.Font.Style)
            End With

            'Font secondo pannello
            With grvApri.Appearance
                .Row.Font = New Font(.Row.Font.FontFamily, .Row.Font.Size * dMoltiplicatoreInterfaccia, .Row.Font.Style)
                .HeaderPanel.Font = New Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * dMoltiplicatoreInterfaccia, .HeaderPanel.Font.Style)
            End With

            'Font pannello totali
            With grvDiff.Appearance
                .Row.Font = New Font(.Row.Font.FontFamily, .Row.Font.Size * dMoltiplicatoreInterfaccia, .Row.Font.Style)
                .HeaderPanel.Font = New Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * dMoltiplicatoreInterfaccia, .HeaderPanel.Font.Style)
            End With

            'Font pannello totali
            With grvPacco1.Appearance
                .Row.Font = New Font(.Row.Font.FontFamily, .Row.Font.Size * dMoltiplicatoreInterfaccia, .Row.Font.Style)
                .HeaderPanel.Font = New Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * dMoltiplicatoreInterfaccia, .HeaderPanel.Font.Style)
            End With

            'Font pannello totali 2
            With grvPacco2.Appearance
                .Row.Font = New Font(.Row.Font.FontFamily, .Row.Font.Size * dMoltiplicatoreInterfaccia, .Row.Font.Style)
                .HeaderPanel.Font = New Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * dMoltiplicatoreInterfaccia, .HeaderPanel.Font.Style)
            End With
        End If

        'Istanziazione ed inizializzazione della classe di Entity
        Dim strErr As String = ""
        Dim oParams As Object = Nothing
        ' The entity is created dynamically and handed back through oParams. On failure, the error
        ' text is shown to the user between vertical bars and Init stops before oClePick is
        ' assigned.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNRMPICK", "BERMPICK", oParams, strErr, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128589409211093750, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErr & "|"))
            Return False
        End If

        ' From here on, the form talks to the entity only through oClePick.
        oClePick = oParams
        ' The remoting flag, together with strRemoteServer and strRemotePort, is forwarded
        ' unchanged to oClePick.Init below.
        bRemoting = Menu.Remoting("BNRMPICK", strRemoteServer, strRemotePort)
        ' The handler is attached before oClePick.Init runs, so any RemoteEvent raised during
        ' initialization already reaches GestisciEventiEntity.
        AddHandler oClePick.RemoteEvent, AddressOf Me.GestisciEventiEntity

        ' If the entity's own initialization fails, Init returns False without showing a message
        ' of its own.
        If Not oClePick.Init(oApp, NTSScript, oMenu.oCleComm, "TESTPIC", bRemoting, strRemoteServer, strRemotePort) Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' These read-only properties only return their _P fields and never change them.
    ''' </summary>
    Public ReadOnly Property Moduli() As Integer
        Get
            Return Moduli_P
        End Get
    End Property

    Public ReadOnly Property ModuliExt() As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property

    Public ReadOnly Property ModuliSup() As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property

    Public ReadOnly Property ModuliSupExt() As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property

    Public ReadOnly Property ModuliPtn() As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property

    Public ReadOnly Property ModuliPtnExt() As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property

End Class
