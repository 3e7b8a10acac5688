Option Explicit On

''' <summary>
''' As a Structure this is a value type, so assigning it or passing it ByVal copies every field, and
''' changes to the copy never reach the original. A new instance starts with every field at zero.
''' Lengths, legs, weight and end dimension are Integers, so they hold whole numbers only.
''' </summary>
Public Structure str_ReinfData

    ''' <summary>
    ''' the bar size has an integer designation as per the ACI standards
    ''' </summary>
    Public iBarSize As Integer

    ''' <summary>
    ''' the space between the bars as double value
    ''' </summary>
    Public dblSpacing As Double

    ''' <summary>
    ''' the number of bars required
    ''' </summary>
    Public iNumber As Integer

    ''' <summary>
    ''' the total length of the bar including the legs
    ''' </summary>
    Public iFullLength As Integer

    ''' <summary>
    ''' the length of the 90 degree horizontal leg of the hook
    ''' </summary>
    Public iHorizLegLength As Integer

    ''' <summary>
    ''' the length of the 90 degree vertical leg of the hook
    ''' </summary>
    Public iVertLegLength As Integer

    ''' <summary>
    ''' the bar diameter
    ''' </summary>
    Public dblDiameter As Double

    ''' <summary>
    ''' the bar weight per unit length
    ''' </summary>
    Public iWeight As Integer

    ''' <summary>
    ''' the last space allowed near the edge of the wall where no rebar can be situated
    ''' </summary>
    Public dblLastSpace As Double

    ''' <summary>
    ''' the dimension of the wall END ROW of rebar to the surface of the wall
    ''' </summary>
    Public iEndDim As Integer

    ''' <summary>
    ''' provided area of steel entirely each direction
    ''' </summary>
    Public dblAsProv As Double

    ''' <summary>
    ''' dim for the 'd' the effective depth of the concrete member
    ''' </summary>
    Public dbl_de As Double

End Structure
