' Stands in for the maker's report engine as CLE__MENU offers it (ReportPEInit, PESetSelectionFormula,
' PESetFormula, ReportPEVai, ReportSetprinter, ReportUseLastPrinter). No report is rendered: each print
' job is appended as text to <StampeDir>\<report name>.txt: report file, title, selection formula,
' formulas, and the rows of the table the selection names that match its simple {TABLE.col} op value
' comparisons joined by AND (run as a parameterised WHERE), so a print can be checked.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Partial Public Class CLE__MENU
    'printer choice of the next jobs: ask for a printer / use the last one
    Public ReportSetprinter As Boolean = True
    Public ReportUseLastPrinter As Boolean = False

    'rows of the array ReportPEInit returns; one column per report, columns numbered from 1
    Public Const REP_HANDLE As Integer = 0
    Public Const REP_FILE As Integer = 1
    Public Const REP_SELEZIONE As Integer = 2
    Public Const REP_NOMIFORMULE As Integer = 3     'rows 3 to 12: formula names
    Public Const REP_VALFORMULE As Integer = 13     'rows 13 to 22: the value of the name ten rows above
    Private Const REP_RIGHE As Integer = 23

    Private Class LavoroStampa
        Public strDitta, strProgramma, strSezione, strTipoDoc, strReport, strTitolo, strForm As String
        Public nDestin As Integer
        Public strSelezione As String = ""
        Public Formule As New List(Of String)
    End Class

    Private ReadOnly Lavori As New Dictionary(Of Integer, LavoroStampa)
    Private nUltimoHandle As Integer = 0

    ''' <summary>
    ''' Opens a print job of the report strReport and returns its description: an Object(,) with one column
    ''' (index 1) holding the job handle (row 0), the report file (row 1), the report's own selection formula
    ''' (row 2, none) and its formula names and values (rows 3-12 and 13-22, none).
    ''' </summary>
    Public Overridable Function ReportPEInit(ByVal strDitta As String, ByVal oForm As Object, ByVal strProgramma As String,
                                             ByVal strSezione As String, ByVal strTipoDoc As String, ByVal nOpzione As Integer,
                                             ByVal nDestin As Integer, ByVal strReport As String, ByVal bOpzione1 As Boolean,
                                             ByVal strTitolo As String, ByVal bOpzione2 As Boolean) As Object
        Dim lav As New LavoroStampa
        lav.strDitta = strDitta
        lav.strProgramma = strProgramma
        lav.strSezione = strSezione
        lav.strTipoDoc = strTipoDoc
        lav.strReport = strReport
        lav.strTitolo = strTitolo
        lav.nDestin = nDestin
        If TypeOf oForm Is Control Then lav.strForm = CType(oForm, Control).Name Else lav.strForm = ""

        nUltimoHandle += 1
        Lavori(nUltimoHandle) = lav

        Dim arr As Array = Array.CreateInstance(GetType(Object), New Integer() {REP_RIGHE, 1}, New Integer() {0, 1})
        For i As Integer = 0 To REP_RIGHE - 1
            arr.SetValue("", i, 1)
        Next
        arr.SetValue(nUltimoHandle, REP_HANDLE, 1)
        arr.SetValue(strReport, REP_FILE, 1)
        Return arr
    End Function

    Public Overridable Function PESetSelectionFormula(ByVal nHandle As Integer, ByVal strFormula As String) As Integer
        If Not Lavori.ContainsKey(nHandle) Then Return 0
        Lavori(nHandle).strSelezione = If(strFormula, "")
        Return 1
    End Function

    Public Overridable Function PESetFormula(ByVal nHandle As Integer, ByVal strNome As String, ByVal strValore As String) As Integer
        If Not Lavori.ContainsKey(nHandle) Then Return 0
        Lavori(nHandle).Formule.Add(strNome & " = " & strValore)
        Return 1
    End Function

    ''' <summary>Prints the job: appends it to the report's text file in App.StampeDir and closes it.</summary>
    Public Overridable Function ReportPEVai(ByVal nHandle As Integer) As Integer
        If Not Lavori.ContainsKey(nHandle) Then Return 0
        Dim lav As LavoroStampa = Lavori(nHandle)
        Lavori.Remove(nHandle)

        Dim sb As New StringBuilder
        sb.AppendLine("=== " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        sb.AppendLine("report: " & lav.strReport)
        sb.AppendLine("title: " & lav.strTitolo)
        sb.AppendLine("program: " & lav.strProgramma & " " & lav.strSezione & " type '" & lav.strTipoDoc & "'")
        sb.AppendLine("company: " & lav.strDitta)
        sb.AppendLine("form: " & lav.strForm)
        sb.AppendLine("destination: " & lav.nDestin.ToString & ", printer: " &
                      If(ReportUseLastPrinter, "last used", If(ReportSetprinter, "chosen by the user", "default")))
        sb.AppendLine("selection: " & lav.strSelezione)
        For Each strFormula As String In lav.Formule
            sb.AppendLine("formula: " & strFormula)
        Next
        ScriviRighe(lav.strSelezione, sb)
        sb.AppendLine()

        Directory.CreateDirectory(App.StampeDir)
        File.AppendAllText(Path.Combine(App.StampeDir, Path.GetFileNameWithoutExtension(lav.strReport).ToUpper & ".txt"),
                           sb.ToString, New UTF8Encoding(False))
        Return 1
    End Function

#Region "Rows of the selection"
    Private Shared ReadOnly rxConfronto As New Regex("^\{(?<t>[A-Za-z_]\w*)\.(?<c>[A-Za-z_]\w*)\}\s*(?<op><>|<=|>=|=|<|>)\s*" &
                                                     "(?<v>'(?:[^']|'')*'|""(?:[^""]|"""")*""|-?\d+(?:\.\d+)?)$")
    Private Shared ReadOnly rxTabella As New Regex("\{(?<t>[A-Za-z_]\w*)\.")

    ''' <summary>Writes the table the selection names and its rows that match the selection's simple comparisons.</summary>
    Private Sub ScriviRighe(ByVal strSelezione As String, ByVal sb As StringBuilder)
        Dim m As Match = rxTabella.Match(strSelezione)
        If Not m.Success Then
            sb.AppendLine("table: (none)")
            Return
        End If

        Dim dttTab As DataTable = App.ApriQuery("SELECT name, type FROM sqlite_master WHERE type IN ('table', 'view') AND name = @p0 COLLATE NOCASE", m.Groups("t").Value)
        If dttTab.Rows.Count = 0 Then
            sb.AppendLine("table: " & m.Groups("t").Value & " (not in the database)")
            Return
        End If
        Dim strTabella As String = CStr(dttTab.Rows(0)!name)
        sb.AppendLine("table: " & strTabella)

        Dim colonne As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each dtr As DataRow In App.ApriQuery("PRAGMA table_info(""" & strTabella & """)").Rows
            colonne.Add(CStr(dtr!name))
        Next

        Dim confronti As New List(Of String)
        Dim valori As New List(Of Object)
        Dim parti As New List(Of String)
        Condizioni(strSelezione, parti)
        For Each strParte As String In parti
            Dim mc As Match = rxConfronto.Match(strParte)
            If mc.Success AndAlso String.Equals(mc.Groups("t").Value, strTabella, StringComparison.OrdinalIgnoreCase) AndAlso
               colonne.Contains(mc.Groups("c").Value) Then
                confronti.Add("""" & mc.Groups("c").Value & """ " & mc.Groups("op").Value & " @p" & valori.Count.ToString)
                valori.Add(Valore(mc.Groups("v").Value))
            Else
                sb.AppendLine("not applied: " & strParte)
            End If
        Next

        Dim strSQL As String = "SELECT * FROM """ & strTabella & """"
        If confronti.Count > 0 Then strSQL &= " WHERE " & String.Join(" AND ", confronti)
        If CStr(dttTab.Rows(0)!type) = "table" Then strSQL &= " ORDER BY rowid"
        Dim dtt As DataTable = App.ApriQuery(strSQL, valori.ToArray)

        sb.AppendLine("rows: " & dtt.Rows.Count.ToString)
        Dim campi As New List(Of String)
        For Each col As DataColumn In dtt.Columns
            campi.Add(col.ColumnName)
        Next
        sb.AppendLine(String.Join(vbTab, campi))
        For Each dtr As DataRow In dtt.Rows
            campi.Clear()
            For Each v As Object In dtr.ItemArray
                campi.Add(If(v Is DBNull.Value, "", Convert.ToString(v, CultureInfo.InvariantCulture)))
            Next
            sb.AppendLine(String.Join(vbTab, campi))
        Next
    End Sub

    ''' <summary>Splits a formula into the parts joined by AND outside quotes and brackets; brackets around a whole part are removed.</summary>
    Private Shared Sub Condizioni(ByVal strFormula As String, ByVal parti As List(Of String))
        Dim nLivello As Integer = 0
        Dim cApice As Char = Nothing
        Dim nInizio As Integer = 0

        For i As Integer = 0 To strFormula.Length - 1
            Dim c As Char = strFormula(i)
            If cApice <> Nothing Then
                If c = cApice Then cApice = Nothing
            ElseIf c = "'"c OrElse c = """"c Then
                cApice = c
            ElseIf c = "("c Then
                nLivello += 1
            ElseIf c = ")"c Then
                nLivello -= 1
            ElseIf nLivello = 0 AndAlso Char.IsWhiteSpace(c) AndAlso i + 4 < strFormula.Length AndAlso
                   String.Compare(strFormula.Substring(i + 1, 3), "AND", True) = 0 AndAlso Char.IsWhiteSpace(strFormula(i + 4)) Then
                AggiungiParte(strFormula.Substring(nInizio, i - nInizio), parti)
                nInizio = i + 5
                i += 4
            End If
        Next
        AggiungiParte(strFormula.Substring(Math.Min(nInizio, strFormula.Length)), parti)
    End Sub

    Private Shared Sub AggiungiParte(ByVal strParte As String, ByVal parti As List(Of String))
        strParte = strParte.Trim
        If strParte = "" Then Return
        If strParte.StartsWith("(") AndAlso strParte.EndsWith(")") AndAlso TraParentesi(strParte) Then
            Condizioni(strParte.Substring(1, strParte.Length - 2), parti)
        Else
            parti.Add(strParte)
        End If
    End Sub

    'True when the first bracket closes at the end of the text
    Private Shared Function TraParentesi(ByVal strParte As String) As Boolean
        Dim nLivello As Integer = 0
        Dim cApice As Char = Nothing
        For i As Integer = 0 To strParte.Length - 1
            Dim c As Char = strParte(i)
            If cApice <> Nothing Then
                If c = cApice Then cApice = Nothing
            ElseIf c = "'"c OrElse c = """"c Then
                cApice = c
            ElseIf c = "("c Then
                nLivello += 1
            ElseIf c = ")"c Then
                nLivello -= 1
                If nLivello = 0 Then Return i = strParte.Length - 1
            End If
        Next
        Return False
    End Function

    Private Shared Function Valore(ByVal strValore As String) As Object
        If strValore.StartsWith("'") Then Return strValore.Substring(1, strValore.Length - 2).Replace("''", "'")
        If strValore.StartsWith("""") Then Return strValore.Substring(1, strValore.Length - 2).Replace("""""", """")
        If strValore.Contains(".") Then Return Double.Parse(strValore, CultureInfo.InvariantCulture)
        Return Long.Parse(strValore, CultureInfo.InvariantCulture)
    End Function
#End Region
End Class
