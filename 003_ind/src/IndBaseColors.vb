''' <summary>
''' Colores de dibujo de los botones propios (GalnolorButton, GalnolorTabButton1): el color que da
''' el botón, o el del modo de dibujo cuando no tiene ninguno (Color.Empty).
''' </summary>
Public Class IndBaseColors

    ''' <summary>
    ''' Top color of the hover/selected gradient.
    ''' </summary>
    Public Function ControlButtonBackHighColor(ByVal renderMode As ToolStripRenderMode, ByVal c As Color) As Color
        If Not c.IsEmpty Then Return c
        If renderMode = ToolStripRenderMode.System Then Return SystemColors.ControlLightLight
        Return ProfessionalColors.ButtonSelectedGradientBegin
    End Function

    ''' <summary>
    ''' Bottom color of the hover/selected gradient.
    ''' </summary>
    Public Function ControlButtonBackLowColor(ByVal renderMode As ToolStripRenderMode, ByVal c As Color) As Color
        If Not c.IsEmpty Then Return c
        If renderMode = ToolStripRenderMode.System Then Return SystemColors.Control
        Return ProfessionalColors.ButtonSelectedGradientEnd
    End Function

    Public Function ControlButtonBorderColor(ByVal renderMode As ToolStripRenderMode, ByVal c As Color) As Color
        If Not c.IsEmpty Then Return c
        If renderMode = ToolStripRenderMode.System Then Return SystemColors.ControlDark
        Return ProfessionalColors.ButtonSelectedBorder
    End Function

End Class
