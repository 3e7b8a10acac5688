Public Class cls_ColumnProperties

    'Class properties using user input data - works for any general column section

    Public dblSecWidth As Double
    Public dblSecHeight As Double

    Public dblAsTens As Double 'Area of reinforcing steel in the tension flange
    Public dblAsComp As Double 'Area of reinforcing steel in the compression flange

    Public dbl_dTens As Double 'Effective section depth of tension steel
    Public dbl_dComp As Double 'Effective section depth of compression steel

    Public dblEdgeClTens As Double 'Clear cover on edge of section of tension steel
    Public dblEdgeClComp As Double 'Clear cover on edge of section of compression steel

    ''' <summary>
    ''' Ratios default to 0; nothing here keeps them consistent with the steel areas and section
    ''' size.
    ''' </summary>
    Public dblRatioTens As Double
    Public dblRatioComp As Double

    ''' <summary>
    ''' Defaults to False unless a caller sets it.
    ''' </summary>
    Public bIsExtWall As Boolean
    Public dblMinAsTens As Double

End Class
