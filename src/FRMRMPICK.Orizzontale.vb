Partial Class FRMRMPICK
    Inherits SytaVan.FRM__CHIL

    ''' <summary>
    ''' Landscape layout (LogisticaVersoSchermo = "O", or a smartphone): the same controls as InitializeComponent,
    ''' on a screen wider than it is high.
    ''' </summary>
    Public Overridable Sub InitializeComponentOrizzontale()
        Me.InitializeComponent()
        Me.ClientSize = New System.Drawing.Size(800, 480)
    End Sub
End Class
