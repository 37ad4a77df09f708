Imports System.IO

''' <summary>
''' Application of the tests: the real CLE__APP on its own database file, with its dialogs answered from a queue
''' ("S" = yes, "N" = no, any other text for InputBoxNew; an empty queue gives the dialog's default), its
''' messages recorded and the texts of Traduzioni translated.
''' </summary>
Public Class AppDiProva
    Inherits CLE__APP

    Public Risposte As New Queue(Of String)
    Public Messaggi As New List(Of String)
    Public Traduzioni As New Dictionary(Of String, String)

    Public Sub New(ByVal strDb As String, ByVal strOperatore As String)
        MyBase.New(strDb)
        Operatore = strOperatore
        StampeDir = Path.Combine(Path.GetDirectoryName(strDb), "stampe")
    End Sub

    ''' <summary>Translates the texts found in Traduzioni, as another language does.</summary>
    Public Overrides Function Tr(ByVal oForm As Object, ByVal lId As Long, ByVal strTesto As String) As String
        Return MyBase.Tr(oForm, lId, If(strTesto IsNot Nothing AndAlso Traduzioni.ContainsKey(strTesto), Traduzioni(strTesto), strTesto))
    End Function

    Public Overrides Sub MsgBoxErr(ByVal strMsg As String)
        Messaggi.Add(strMsg)
    End Sub

    Public Overrides Sub MsgBoxInfo(ByVal strMsg As String)
        Messaggi.Add(strMsg)
    End Sub

    Public Overrides Function MsgBoxInfoYesNo_DefYes(ByVal strMsg As String) As DialogResult
        Messaggi.Add(strMsg)
        Return If(Risposte.Count > 0 AndAlso Risposte.Dequeue() = "N", DialogResult.No, DialogResult.Yes)
    End Function

    Public Overrides Function MsgBoxInfoYesNo_DefNo(ByVal strMsg As String) As DialogResult
        Messaggi.Add(strMsg)
        Return If(Risposte.Count > 0 AndAlso Risposte.Dequeue() = "S", DialogResult.Yes, DialogResult.No)
    End Function

    Public Overrides Function InputBoxNew(ByVal strPrompt As String, ByVal strDefault As String, Optional ByVal bMostraDefault As Boolean = True) As String
        Messaggi.Add(strPrompt)
        Return If(Risposte.Count > 0, Risposte.Dequeue(), strDefault)
    End Function
End Class

''' <summary>Starts the real form as Programma does, on a database file, and reads what it wrote.</summary>
Public Module Banco
    ''' <summary>Path of a new database file, in a folder of its own (the prints go beside it).</summary>
    Public Function NuovoDb() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "sytavan_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Return Path.Combine(strDir, "sytavan.db")
    End Function

    ''' <summary>
    ''' Starts the form for an operator on strDb (created when missing), after writing the settings given as
    ''' "programma|sezione|sottosez|chiave|valore", and shows it.
    ''' </summary>
    Public Function Avvia(ByVal strDb As String, Optional ByVal strOperatore As String = "mario", Optional ByVal impostazioni() As String = Nothing) As FRMRMPICK
        Dim oApp As New AppDiProva(strDb, strOperatore)
        For Each strImp As String In If(impostazioni, New String() {})
            oApp.EseguiSQL("INSERT INTO SETTINGS VALUES ('', @p0, @p1, @p2, @p3, @p4)", strImp.Split("|"c))
        Next
        Dim frm As FRMRMPICK = Programma.Avvia(oApp)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Public Function AppDi(ByVal frm As FRMRMPICK) As AppDiProva
        Return CType(frm.oApp, AppDiProva)
    End Function

    Public Function Query(ByVal frm As FRMRMPICK, ByVal strSQL As String, ByVal ParamArray valori() As Object) As DataTable
        Return AppDi(frm).ApriQuery(strSQL, valori)
    End Function

    Public Function Valore(ByVal frm As FRMRMPICK, ByVal strSQL As String, ByVal ParamArray valori() As Object) As Object
        Return AppDi(frm).ApriQuery(strSQL, valori).Rows(0)(0)
    End Function

    ''' <summary>Focuses the row of a grid view whose column strCampo holds oValore.</summary>
    Public Sub FocalizzaRiga(ByVal grv As NTSGridView, ByVal strCampo As String, ByVal oValore As Object)
        For i As Integer = 0 To grv.RowCount - 1
            If grv.GetDataRow(i)(strCampo).ToString = oValore.ToString Then
                grv.FocusedRowHandle = i
                Return
            End If
        Next
        Throw New ArgumentException(strCampo & " = " & oValore.ToString & " not in the grid")
    End Sub

    ''' <summary>New: lists the free pickings, focuses lIdPick and confirms it, as the operator does.</summary>
    Public Sub PrendiPicking(ByVal frm As FRMRMPICK, ByVal lIdPick As Integer, Optional ByVal bImpacchetta As Boolean = False)
        frm.ckImpacchetta.Checked = bImpacchetta
        frm.cmdNuovo.PerformClick()
        FocalizzaRiga(frm.grvNuovo, "tb_codpick", lIdPick)
        frm.cmdConfermaNuovo.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The values of a column over the rows a grid view shows, in order.</summary>
    Public Function Colonna(ByVal grv As NTSGridView, ByVal strCampo As String) As List(Of String)
        Dim valori As New List(Of String)
        For i As Integer = 0 To grv.RowCount - 1
            valori.Add(grv.GetDataRow(i)(strCampo).ToString)
        Next
        Return valori
    End Function
End Module
