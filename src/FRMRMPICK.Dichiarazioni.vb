' Declares the state and controls of a form class derived from SytaVan.FRM__CHIL, along with its
' constructor and Dispose override. The fields are class-level, so every method in every part of
' this partial class shares one copy of the data tables, the binding source, the flags and the
' strings. The controls are WithEvents fields, so any handler declared with a Handles clause is
' attached when a control is assigned to its field.
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class FRMRMPICK
    Inherits SytaVan.FRM__CHIL

#Region " Dichiarazioni "
    ''' <summary>
    ''' All four tables are created empty when the form is constructed, so code that reads them
    ''' finds zero rows rather than Nothing until they are filled.
    ''' </summary>
    Dim dttCmb As New DataTable
    Dim dttCmbNoDescr As New DataTable
    Dim dttDati As New DataTable
    Dim dttDatiTmp As New DataTable
    ''' <summary>
    ''' The starting value is "U" rather than an empty string.
    ''' </summary>
    Dim strTipoInfo As String = "U"
    ''' <summary>
    ''' Like the tables, the binding source exists from construction, so a grid can bind to it
    ''' before any data is loaded.
    ''' </summary>
    Private dcPick As New BindingSource
    ''' <summary>
    ''' Only this flag starts True; bImpa, bAvviato and bUdC start False.
    ''' </summary>
    Dim bGrPacco1 As Boolean = True
    Dim bImpa As Boolean = False
    Dim bAvviato As Boolean = False
    ''' <summary>
    ''' The starting value is 1, not 0.
    ''' </summary>
    Dim nDestin As Integer = 1
    ''' <summary>
    ''' These strings start as empty text rather than Nothing.
    ''' </summary>
    Dim strStrumentoAttivo As String = ""
    Dim strUbicMultiProdotto As String = ""
    Dim bUdC As Boolean = False
    Dim strUltimaUbic As String = ""
    Dim strLottoMess As String = ""

    Dim strVersoSchermo As String = ""

#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Field initializers run before this body. The constructor then sets six inherited
        ' properties, leaving all of them at 0 except ModuliSup_P, which it sets to 4.
        Moduli_P = 0
        ModuliExt_P = 0
        ModuliSup_P = 4
        ModuliSupExt_P = 0
        ModuliPtn_P = 0
        ModuliPtnExt_P = 0
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True) and only if
        ' the container was created. On the finalizer path, only the base cleanup runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes after the local cleanup and runs on both paths.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form

    Public WithEvents ckStampa As SytaVan.NTSCheckBox
    ''' <summary>
    ''' Each WithEvents control here is Nothing until it is assigned. Assigning it, or reassigning
    ''' it, re-wires its Handles-clause handlers to the new instance.
    ''' </summary>
    Public WithEvents pnInizio As SytaVan.NTSPanel
    Public WithEvents lbPicking As SytaVan.NTSLabel
    Public WithEvents cmdEsci As SytaVan.NTSButton
    Public WithEvents cmdApri As SytaVan.NTSButton
    Public WithEvents cmdNuovo As SytaVan.NTSButton
    Public WithEvents pnNuovo As SytaVan.NTSPanel
    Public WithEvents pnApri As SytaVan.NTSPanel
    Public WithEvents pnPick As SytaVan.NTSPanel
    Public WithEvents grNuovo As SytaVan.NTSGrid
    Public WithEvents grvNuovo As SytaVan.NTSGridView
    Public WithEvents an_descr1 As SytaVan.NTSGridColumn
    Public WithEvents tb_desvett As SytaVan.NTSGridColumn
    Public WithEvents tb_codpick As SytaVan.NTSGridColumn
    Public WithEvents dd_coddest As SytaVan.NTSGridColumn
    Public WithEvents dd_nomdest As SytaVan.NTSGridColumn
    Public WithEvents xx_citta As SytaVan.NTSGridColumn
    Public WithEvents xx_cap As SytaVan.NTSGridColumn
    Public WithEvents tp_tiporkp As SytaVan.NTSGridColumn
    Public WithEvents tp_note As SytaVan.NTSGridColumn
    ''' <summary>
    ''' Unlike most columns, this one is created during field initialization, so it exists even if
    ''' nothing else assigns it.
    ''' </summary>
    Public WithEvents tm_magaz As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents lbNuovo As SytaVan.NTSLabel
    Public WithEvents cmdAnnullaNuovo As SytaVan.NTSButton
    Public WithEvents cmdConfermaNuovo As SytaVan.NTSButton
    Public WithEvents cmdAnnullaApri As SytaVan.NTSButton
    Public WithEvents cmdConfermaApri As SytaVan.NTSButton
    Public WithEvents grApri As SytaVan.NTSGrid
    Public WithEvents grvApri As SytaVan.NTSGridView
    Public WithEvents xx_codpick As SytaVan.NTSGridColumn
    Public WithEvents xx_desvett As SytaVan.NTSGridColumn
    Public WithEvents xx_descr1 As SytaVan.NTSGridColumn
    Public WithEvents tb_opnomest As SytaVan.NTSGridColumn
    Public WithEvents xx_coddest As SytaVan.NTSGridColumn
    Public WithEvents xx_nomdest As SytaVan.NTSGridColumn
    Public WithEvents xx_citta1 As SytaVan.NTSGridColumn
    Public WithEvents xx_cap1 As SytaVan.NTSGridColumn
    ''' <summary>
    ''' Also created at field initialization, like tm_magaz.
    ''' </summary>
    Public WithEvents xx_magaz As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents xx_tiporkp As SytaVan.NTSGridColumn
    Public WithEvents xx_note As SytaVan.NTSGridColumn
    Public WithEvents lbApri As SytaVan.NTSLabel
    Public WithEvents cmdGiuNuovo As SytaVan.NTSButton
    Public WithEvents cmdSuNuovo As SytaVan.NTSButton
    Public WithEvents cmdGiuApri As SytaVan.NTSButton
    Public WithEvents cmdSuApri As SytaVan.NTSButton
    Public WithEvents lbPacco As SytaVan.NTSLabel
    Public WithEvents grPick As SytaVan.NTSGrid
    Public WithEvents grvPick As SytaVan.NTSGridView
    Public WithEvents mp_codart As SytaVan.NTSGridColumn
    Public WithEvents mp_fase As SytaVan.NTSGridColumn
    Public WithEvents mp_commeca As SytaVan.NTSGridColumn
    ''' <summary>
    ''' From here to xx_ubicm, every column is created at field initialization; mp_codart, mp_fase
    ''' and mp_commeca stay Nothing until assigned.
    ''' </summary>
    Public WithEvents mp_unmis As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_colli As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_quant As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_colliriscr As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_quantriscr As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_ump As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_matric As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_tctaglia As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents mp_ubicaz As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents xx_status As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents xx_descr As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents xx_ubica As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    Public WithEvents xx_ubicm As SytaVan.NTSGridColumn = New SytaVan.NTSGridColumn
    ''' <summary>
    ''' This is the last control field, and it stays Nothing until assigned.
    ''' </summary>
    Public WithEvents cmdInfoPacco As SytaVan.NTSButton

End Class
