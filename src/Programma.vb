''' <summary>
''' The start: the menu program's part. It creates the application, the menu and the call parameters, then the
''' picking form, calls Init and runs it. Exit code 1 when Init fails.
''' </summary>
Public Module Programma
    Public Function Main() As Integer
        Application.EnableVisualStyles()
        Dim oApp As New CLE__APP
        Dim oMenu As New CLE__MENU(oApp)
        Dim oCallParams As New CLE__CLDP
        Dim frm As New FRMRMPICK
        If Not frm.Init(oMenu, oCallParams) Then Return 1
        Application.Run(frm)
        Return 0
    End Function
End Module
