''' <summary>
''' The start: the menu program's part. It creates the application, the menu and the call parameters, then the
''' picking form, calls Init and runs it. Exit code 1 when Init fails.
''' </summary>
Public Module Programma
    Public Function Main() As Integer
        Application.EnableVisualStyles()
        Dim frm As FRMRMPICK = Avvia(New CLE__APP)
        If frm Is Nothing Then Return 1
        Application.Run(frm)
        Return 0
    End Function

    ''' <summary>Creates the menu and the picking form on oApp and initialises the form; Nothing when Init fails.</summary>
    Public Function Avvia(ByVal oApp As CLE__APP) As FRMRMPICK
        'the ERP runs in Italian: quantities are typed and shown with the decimal comma
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Dim oMenu As New CLE__MENU(oApp)
        Dim frm As New FRMRMPICK
        If Not frm.Init(oMenu, New CLE__CLDP) Then Return Nothing
        Return frm
    End Function
End Module
