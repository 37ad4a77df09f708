' Stands in for the maker's application object CLE__APP: the company, the operator, the folders of the
' program, the database (SQLite file through Mono.Data.Sqlite instead of SQL Server), the dialogs
' (MsgBoxErr, MsgBoxInfo, MsgBoxInfoYesNo_*, InputBoxNew) and the text translation Tr.
Imports System.IO
Imports Mono.Data.Sqlite

Public Class CLE__APP
    'company and operator
    Public Ditta As String
    Public Operatore As String

    'folders of the program
    Public ServerDir As String
    Public NetDir As String
    Public ChildImageDir As String
    Public StampeDir As String
    Public ErrorLogFile As String

    'interface options
    Public FormatQta As String = "#,##0.000"
    Public ValutaCorrente As String = "EUR"
    Public strInputMode As String = "STD"
    Public SO_IS_SMARTPHONE As Boolean = False

    Private oDb As SqliteConnection
    Private strDbFile As String

    ''' <summary>
    ''' Opens the database named by SYTAVAN_DB (default sytavan.db beside the program), or the file given;
    ''' a missing file is created from schema.sql and then loaded with demo.sql, both beside the program.
    ''' </summary>
    Public Sub New(Optional ByVal strFile As String = "")
        Dim strBase As String = AppDomain.CurrentDomain.BaseDirectory

        If strFile = "" Then strFile = Environ("SYTAVAN_DB")
        If strFile = "" Then strFile = Path.Combine(strBase, "sytavan.db")
        strDbFile = Path.GetFullPath(strFile)

        Ditta = Environ("SYTAVAN_DITTA")
        If Ditta = "" Then Ditta = "PROVA"
        Operatore = Environ("SYTAVAN_OPERATORE")
        If Operatore = "" Then Operatore = Environment.UserName

        ServerDir = strBase
        NetDir = strBase
        ChildImageDir = Path.Combine(strBase, "Images")
        StampeDir = Environ("SYTAVAN_STAMPE")
        If StampeDir = "" Then StampeDir = Path.Combine(Path.GetDirectoryName(strDbFile), "stampe")
        ErrorLogFile = Path.Combine(Path.GetDirectoryName(strDbFile), "errori.log")

        ApriDb(strBase)
    End Sub

    Private Sub ApriDb(ByVal strBase As String)
        Dim bNuovo As Boolean = Not File.Exists(strDbFile)

        If bNuovo Then
            Dim strSchema As String = Path.Combine(strBase, "schema.sql")
            Dim strDemo As String = Path.Combine(strBase, "demo.sql")
            If Not File.Exists(strSchema) Then Throw New FileNotFoundException("schema.sql not found beside the program", strSchema)
            Directory.CreateDirectory(Path.GetDirectoryName(strDbFile))
            SqliteConnection.CreateFile(strDbFile)
            oDb = New SqliteConnection("Data Source=" & strDbFile)
            oDb.Open()
            Try
                EseguiScript(File.ReadAllText(strSchema))
                If File.Exists(strDemo) Then EseguiScript(File.ReadAllText(strDemo))
            Catch
                'a half-built database would be taken for a good one at the next start
                oDb.Close()
                oDb.Dispose()
                oDb = Nothing
                File.Delete(strDbFile)
                Throw
            End Try
        Else
            oDb = New SqliteConnection("Data Source=" & strDbFile)
            oDb.Open()
        End If
    End Sub

    Private Sub EseguiScript(ByVal strScript As String)
        If strScript.Trim = "" Then Return
        Using tr As SqliteTransaction = oDb.BeginTransaction()
            Using cmd As New SqliteCommand(strScript, oDb, tr)
                cmd.ExecuteNonQuery()
            End Using
            tr.Commit()
        End Using
    End Sub

#Region "Database"
    Private Function Comando(ByVal strSQL As String, ByVal valori() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(strSQL, oDb)
        If valori IsNot Nothing Then
            For i As Integer = 0 To valori.Length - 1
                Dim v As Object = valori(i)
                If v Is Nothing Then
                    v = DBNull.Value
                ElseIf TypeOf v Is Decimal Then
                    'stored as a number, as the REAL columns hold it
                    v = CDbl(v)
                End If
                cmd.Parameters.AddWithValue("@p" & i.ToString, v)
            Next
        End If
        Return cmd
    End Function

    ''' <summary>Runs a query (parameters @p0, @p1, ... take valori(0), valori(1), ...) and returns its rows.</summary>
    Public Function ApriQuery(ByVal strSQL As String, ByVal ParamArray valori() As Object) As DataTable
        Dim dtt As New DataTable
        Using cmd As SqliteCommand = Comando(strSQL, valori)
            Using da As New SqliteDataAdapter(cmd)
                da.Fill(dtt)
            End Using
        End Using
        Return dtt
    End Function

    ''' <summary>Runs a command (parameters as ApriQuery) and returns the number of rows it touched.</summary>
    Public Function EseguiSQL(ByVal strSQL As String, ByVal ParamArray valori() As Object) As Integer
        Using cmd As SqliteCommand = Comando(strSQL, valori)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function
#End Region

#Region "Errors and texts"
    ''' <summary>What an error report says about where it happened.</summary>
    Public ReadOnly Property InfoError As String
        Get
            Return "Ditta: " & Ditta & " - Operatore: " & Operatore & " - Db: " & strDbFile
        End Get
    End Property

    ''' <summary>The text of a message; the | marks around the variable parts are removed.</summary>
    Public Overridable Function Tr(ByVal oForm As Object, ByVal lId As Long, ByVal strTesto As String) As String
        If strTesto Is Nothing Then Return ""
        Return strTesto.Replace("|", "")
    End Function
#End Region

#Region "Dialogs"
    Public Overridable Sub MsgBoxErr(ByVal strMsg As String)
        MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Overridable Sub MsgBoxInfo(ByVal strMsg As String)
        MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Overridable Function MsgBoxInfoYesNo_DefYes(ByVal strMsg As String) As DialogResult
        Return MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
    End Function

    Public Overridable Function MsgBoxInfoYesNo_DefNo(ByVal strMsg As String) As DialogResult
        Return MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
    End Function

    ''' <summary>
    ''' Asks the user for a text; Annulla gives "". The box starts with strDefault, or empty when
    ''' bMostraDefault is False.
    ''' </summary>
    Public Overridable Function InputBoxNew(ByVal strPrompt As String, ByVal strDefault As String, Optional ByVal bMostraDefault As Boolean = True) As String
        Using frm As New Form, lb As New Label, ed As New TextBox, cmdOk As New Button, cmdAnnulla As New Button
            frm.Text = "SytaVan"
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.MinimizeBox = False
            frm.MaximizeBox = False
            frm.ShowInTaskbar = False
            frm.ClientSize = New Size(360, 130)

            lb.Text = strPrompt
            lb.SetBounds(10, 10, 340, 45)
            ed.SetBounds(10, 60, 340, 20)
            ed.Text = If(bMostraDefault, strDefault, "")
            cmdOk.Text = "OK"
            cmdOk.DialogResult = DialogResult.OK
            cmdOk.SetBounds(190, 95, 75, 25)
            cmdAnnulla.Text = "Annulla"
            cmdAnnulla.DialogResult = DialogResult.Cancel
            cmdAnnulla.SetBounds(275, 95, 75, 25)

            frm.Controls.AddRange(New Control() {lb, ed, cmdOk, cmdAnnulla})
            frm.AcceptButton = cmdOk
            frm.CancelButton = cmdAnnulla

            If frm.ShowDialog() <> DialogResult.OK Then Return ""
            Return ed.Text
        End Using
    End Function
#End Region
End Class
