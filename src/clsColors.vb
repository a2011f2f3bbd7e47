''' <summary>
''' The colours that MyRenderer paints the menus with: white to light blue gradients, the lines,
''' borders and shadow beside them.
''' </summary>
Public Class clsColors
    ' Image margin of the drop-down menus.
    Public Shared clrImageMarginWhite As Color = Color.White
    Public Shared clrImageMarginBlue As Color = Color.LightBlue
    Public Shared clrImageMarginLine As Color = Color.SteelBlue
    Public Shared clrSubmenuBG As Color = Color.AliceBlue
    Public Shared clrMenuBorder As Color = Color.SteelBlue

    ' Menu bar background, top to bottom, and its shade line.
    Public Shared clrVerBG_White As Color = Color.White
    Public Shared clrVerBG_GrayBlue As Color = Color.LightBlue
    Public Shared clrVerBG_Shadow As Color = Color.LightSteelBlue

    ' Selected or checked buttons, and pressed ones.
    Public Shared clrToolstripBtnGrad_White As Color = Color.White
    Public Shared clrToolstripBtnGrad_Blue As Color = Color.LightSkyBlue
    Public Shared clrToolstripBtn_Border As Color = Color.SteelBlue
    Public Shared clrToolstripBtnGrad_White_Pressed As Color = Color.LightSkyBlue
    Public Shared clrToolstripBtnGrad_Blue_Pressed As Color = Color.White
End Class
