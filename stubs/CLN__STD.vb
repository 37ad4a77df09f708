' Stands in for the maker's library of shared helpers CLN__STD (safe conversions, error handling, SQL
' quoting, the entity factory NTSIstanziaDll, the report formula helper, the payment slip check digit)
' and for NTSSendKeys.
Imports System.IO
Imports System.Reflection

Public Class CLN__STD
    ''' <summary>Longest article code (ar_codart).</summary>
    Public Shared CodartMaxLen As Integer = 50

#Region "Conversions"
    ''' <summary>The value as text; Nothing and DBNull give "".</summary>
    Public Shared Function NTSCStr(ByVal oValore As Object) As String
        If oValore Is Nothing OrElse oValore Is DBNull.Value Then Return ""
        Return CStr(oValore)
    End Function

    ''' <summary>The value as Integer; Nothing, DBNull and non-numeric values give 0.</summary>
    Public Shared Function NTSCInt(ByVal oValore As Object) As Integer
        If oValore Is Nothing OrElse oValore Is DBNull.Value Then Return 0
        If TypeOf oValore Is String AndAlso Not IsNumeric(oValore) Then Return 0
        Return CInt(oValore)
    End Function

    ''' <summary>The value as Decimal; Nothing, DBNull and non-numeric values give 0.</summary>
    Public Shared Function NTSCDec(ByVal oValore As Object) As Decimal
        If oValore Is Nothing OrElse oValore Is DBNull.Value Then Return 0D
        If TypeOf oValore Is String AndAlso Not IsNumeric(oValore) Then Return 0D
        Return CDec(oValore)
    End Function

    ''' <summary>The value as a quoted SQL (or filter expression) string: O'Hara gives 'O''Hara'.</summary>
    Public Shared Function CStrSQL(ByVal oValore As Object) As String
        Return "'" & NTSCStr(oValore).Replace("'", "''") & "'"
    End Function
#End Region

#Region "Errors"
    ''' <summary>
    ''' Handles an exception: writes it, with strInfo, to the log file strLogFile (when given), shows its
    ''' message unless bMostra is False (through the CLE__APP of oChiamante when it has one) and returns the message.
    ''' </summary>
    Public Shared Function GestError(ByVal ex As Exception, ByVal oChiamante As Object, Optional ByVal strMsg As String = "",
                                     Optional ByVal strInfo As String = "", Optional ByVal strLogFile As String = "",
                                     Optional ByVal bMostra As Boolean = True) As String
        Dim strErr As String = If(strMsg <> "", strMsg & vbCrLf, "") & ex.Message

        If strLogFile <> "" Then
            Try
                File.AppendAllText(strLogFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strInfo & vbCrLf &
                                   If(oChiamante Is Nothing, "", oChiamante.GetType.Name & ": ") & If(strMsg <> "", strMsg & vbCrLf, "") &
                                   ex.ToString & vbCrLf & vbCrLf)
            Catch
                'a log that cannot be written must not hide the error itself
            End Try
        End If

        If bMostra Then
            Dim oApp As CLE__APP = Nothing
            If TypeOf oChiamante Is FRM__CHIL Then oApp = CType(oChiamante, FRM__CHIL).oApp
            If TypeOf oChiamante Is CLE__BASE Then oApp = CType(oChiamante, CLE__BASE).oApp
            If oApp IsNot Nothing Then
                oApp.MsgBoxErr(strErr)
            Else
                MessageBox.Show(strErr, "SytaVan", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        Return strErr
    End Function
#End Region

#Region "Entities"
    ''' <summary>
    ''' Creates the entity of the dll strDllEntity ("BERMPICK" gives the class SytaVan.CLERMPICK) among the
    ''' loaded assemblies and puts it in oParams. False, with the reason in strErr, when it cannot.
    ''' </summary>
    Public Shared Function NTSIstanziaDll(ByVal strServerDir As String, ByVal strNetDir As String, ByVal strDllClient As String,
                                          ByVal strDllEntity As String, ByRef oParams As Object, ByRef strErr As String,
                                          ByVal bRemoting As Boolean, ByVal strServer As String, ByVal strPort As String) As Boolean
        Try
            If strDllEntity Is Nothing OrElse strDllEntity.Length < 3 Then
                strErr = "Nome della dll non valido: '" & strDllEntity & "'"
                Return False
            End If
            Dim strTipo As String = "SytaVan.CLE" & strDllEntity.Substring(2)
            For Each asm As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                Dim t As Type = asm.GetType(strTipo, False, True)
                If t IsNot Nothing Then
                    oParams = Activator.CreateInstance(t)
                    strErr = ""
                    Return True
                End If
            Next
            strErr = "Classe " & strTipo & " non trovata"
            Return False
        Catch ex As Exception
            strErr = If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message)
            Return False
        End Try
    End Function
#End Region

#Region "Reports"
    ''' <summary>
    ''' The formula to hand the report engine: the report's own formula strFormula joined by AND to
    ''' strAggiunta; either alone when the other is empty.
    ''' </summary>
    Public Shared Function CrpeResolveFormula(ByVal oForm As Object, ByVal strFormula As String, ByVal strAggiunta As String) As String
        strFormula = NTSCStr(strFormula).Trim
        strAggiunta = NTSCStr(strAggiunta).Trim
        If strFormula = "" Then Return strAggiunta
        If strAggiunta = "" Then Return strFormula
        Return "(" & strFormula & ") AND (" & strAggiunta & ")"
    End Function

    ''' <summary>Check digit of a payment slip reference number (modulo 10, recursive); non-digits are skipped.</summary>
    Public Shared Function calcolaPVRCheck(ByVal strNumero As String) As String
        Dim tabella() As Integer = {0, 9, 4, 6, 8, 2, 7, 1, 3, 5}
        Dim nRiporto As Integer = 0
        For Each c As Char In NTSCStr(strNumero)
            If c >= "0"c AndAlso c <= "9"c Then nRiporto = tabella((nRiporto + (AscW(c) - AscW("0"c))) Mod 10)
        Next
        Return ((10 - nRiporto) Mod 10).ToString
    End Function
#End Region
End Class

''' <summary>Sends key strokes to the control that has the focus.</summary>
Public Class NTSSendKeys
    Public Shared Sub SendWait(ByVal nOpzione As Integer, ByVal strTasti As String)
        Dim strTesto As String = ""
        'characters that SendKeys reads as commands are sent as themselves
        For Each c As Char In CLN__STD.NTSCStr(strTasti)
            If "+^%~(){}[]".IndexOf(c) >= 0 Then strTesto &= "{" & c & "}" Else strTesto &= c
        Next
        If strTesto <> "" Then SendKeys.SendWait(strTesto)
    End Sub
End Class
