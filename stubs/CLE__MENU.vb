' Stands in for the maker's menu object CLE__MENU as the form sees it: the settings (kept in the SETTINGS
' table of the database), the code look-ups ValCodiceDb, the instance ids of the print work tables, the
' licence and remoting queries. Its report-engine part is in Report.vb.
Imports System.Text.RegularExpressions

Partial Public Class CLE__MENU
    Public App As CLE__APP

    'no communication object and no remoting in this stand-in
    Public oCleComm As Object = Nothing

    Public Sub New(ByVal oApp As CLE__APP)
        App = oApp
    End Sub

#Region "Settings"
    ''' <summary>Setting of the whole installation (codditt = ''); strDefault when it is absent.</summary>
    Public Overridable Function GetSettingBus(ByVal strProgramma As String, ByVal strSezione As String, ByVal strSottosez As String,
                                              ByVal strChiave As String, ByVal strDefault As String, ByVal strDescr As String,
                                              ByVal strDefault2 As String) As String
        Return LeggiSetting("", strProgramma, strSezione, strSottosez, strChiave, strDefault)
    End Function

    ''' <summary>Setting of the company strDitta; strDefault when it is absent.</summary>
    Public Overridable Function GetSettingBusDitt(ByVal strDitta As String, ByVal strProgramma As String, ByVal strSezione As String,
                                                  ByVal strSottosez As String, ByVal strChiave As String, ByVal strDefault As String,
                                                  ByVal strDescr As String, ByVal strDefault2 As String) As String
        Return LeggiSetting(strDitta, strProgramma, strSezione, strSottosez, strChiave, strDefault)
    End Function

    ''' <summary>Writes (inserts or replaces) a setting of the whole installation.</summary>
    Public Overridable Sub SaveSettingBus(ByVal strProgramma As String, ByVal strSezione As String, ByVal strSottosez As String,
                                          ByVal strChiave As String, ByVal strValore As String, ByVal strDescr As String,
                                          ByVal strLivello As String, ByVal strX1 As String, ByVal strX2 As String)
        Const strWhere As String = " WHERE codditt = @p0 AND programma = @p1 COLLATE NOCASE AND sezione = @p2 COLLATE NOCASE" &
                                   " AND sottosez = @p3 COLLATE NOCASE AND chiave = @p4 COLLATE NOCASE"
        If App.EseguiSQL("UPDATE SETTINGS SET valore = @p5" & strWhere, "", strProgramma, strSezione, strSottosez, strChiave, strValore) = 0 Then
            App.EseguiSQL("INSERT INTO SETTINGS (codditt, programma, sezione, sottosez, chiave, valore) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                          "", strProgramma, strSezione, strSottosez, strChiave, strValore)
        End If
    End Sub

    Private Function LeggiSetting(ByVal strDitta As String, ByVal strProgramma As String, ByVal strSezione As String,
                                  ByVal strSottosez As String, ByVal strChiave As String, ByVal strDefault As String) As String
        Dim dtt As DataTable = App.ApriQuery("SELECT valore FROM SETTINGS WHERE codditt = @p0 AND programma = @p1 COLLATE NOCASE" &
                                             " AND sezione = @p2 COLLATE NOCASE AND sottosez = @p3 COLLATE NOCASE AND chiave = @p4 COLLATE NOCASE",
                                             strDitta, strProgramma, strSezione, strSottosez, strChiave)
        If dtt.Rows.Count = 0 OrElse dtt.Rows(0)!valore Is DBNull.Value Then Return strDefault
        Return CStr(dtt.Rows(0)!valore)
    End Function
#End Region

#Region "Code look-ups"
    'table -> key column, description column, column matched by the first extra argument
    Private Shared ReadOnly Codici As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase) From {
        {"ARTICO", New String() {"ar_codart", "ar_descr", ""}},
        {"COMMESS", New String() {"co_comme", "co_descr1", ""}},
        {"ANALOTTI", New String() {"alo_lotto", "alo_lottox", "alo_codart"}},
        {"BARCODE", New String() {"bc_code", "bc_codart", ""}},
        {"TABTAGL", New String() {"tb_codtagl", "tb_destagl", ""}},
        {"TABMAGA", New String() {"tb_codmaga", "tb_desmaga", ""}}}

    ''' <summary>
    ''' Looks strCodice up in the table strTabella of the company strDitta: strTipo "S" for a text code,
    ''' "N" for a numeric one (a code that is not a number is not found). True when found; strDescr gets the
    ''' description and dttRiga the row (no rows when not found).
    ''' </summary>
    Public Overridable Function ValCodiceDb(ByVal strCodice As String, ByVal strDitta As String, ByVal strTabella As String,
                                            ByVal strTipo As String, ByRef strDescr As String, ByRef dttRiga As DataTable,
                                            Optional ByVal strPar1 As String = "", Optional ByVal strPar2 As String = "",
                                            Optional ByVal strPar3 As String = "") As Boolean
        Dim campi As String() = Nothing
        Dim oCodice As Object = strCodice

        If Not Codici.TryGetValue(strTabella, campi) Then Throw New ArgumentException("ValCodiceDb: unknown table " & strTabella)
        If strTipo = "N" Then
            If Not IsNumeric(strCodice) Then
                oCodice = Nothing
            ElseIf CDec(strCodice) = Decimal.Truncate(CDec(strCodice)) Then
                oCodice = CLng(CDec(strCodice))
            Else
                oCodice = CDbl(CDec(strCodice))
            End If
        End If

        Dim strSQL As String = "SELECT * FROM " & strTabella.ToUpper & " WHERE codditt = @p0 AND " & campi(0) & " = @p1"
        If campi(2) <> "" Then
            dttRiga = App.ApriQuery(strSQL & " AND " & campi(2) & " = @p2", strDitta, oCodice, strPar1)
        Else
            dttRiga = App.ApriQuery(strSQL, strDitta, oCodice)
        End If

        If dttRiga.Rows.Count = 0 Then
            strDescr = ""
            Return False
        End If
        strDescr = If(dttRiga.Rows(0)(campi(1)) Is DBNull.Value, "", CStr(dttRiga.Rows(0)(campi(1))))
        Return True
    End Function
#End Region

#Region "Instance ids of the work tables"
    Private Function NomeTabella(ByVal strTabella As String) As String
        If Not Regex.IsMatch(strTabella, "^[A-Za-z_][A-Za-z0-9_]*$") Then Throw New ArgumentException("not a table name: " & strTabella)
        Return strTabella.ToUpper
    End Function

    ''' <summary>A new instance id for the table: one more than the highest of the current company (at least 1).</summary>
    Public Overridable Function GetTblInstId(ByVal strTabella As String, ByVal bX As Boolean) As Integer
        Dim dtt As DataTable = App.ApriQuery("SELECT COALESCE(MAX(instid), 0) + 1 AS xx_id FROM " & NomeTabella(strTabella) & " WHERE codditt = @p0", App.Ditta)
        Return Math.Max(1, CInt(dtt.Rows(0)!xx_id))
    End Function

    ''' <summary>Deletes the rows of the current company stored under that instance id.</summary>
    Public Overridable Function ResetTblInstId(ByVal strTabella As String, ByVal bX As Boolean, ByVal lInstId As Integer) As Boolean
        App.EseguiSQL("DELETE FROM " & NomeTabella(strTabella) & " WHERE codditt = @p0 AND instid = @p1", App.Ditta, lInstId)
        Return True
    End Function
#End Region

#Region "Licence and remoting"
    ''' <summary>Extended modules licensed to the company: none in this stand-in.</summary>
    Public Overridable Function ModuliExtDittaDitt(ByVal strDitta As String) As Integer
        Return 0
    End Function

    ''' <summary>Whether the dll runs on a remote server: never in this stand-in (server and port empty).</summary>
    Public Overridable Function Remoting(ByVal strDll As String, ByRef strServer As String, ByRef strPort As String) As Boolean
        strServer = ""
        strPort = ""
        Return False
    End Function
#End Region
End Class
