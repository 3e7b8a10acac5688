''' <summary>
''' Describes one vehicle with its axle weights and spacings, type flags and total weight, plus its
''' live-load section forces and the inventory and operating ratings for slab, floor and wall
''' locations.
''' </summary>
Public Class cls_Vehicle
    Property strVehicleName As String
    Property iNoOfAxles As Int32
    Public dblAxleWeightsIO(9) As Double
    Public dblAxleSpacingIO(9) As Double
    ''' <summary>
    ''' Declared without bounds, unlike dblAxleWeightsIO, so it stays Nothing until a caller
    ''' allocates it, and the constructor does not.
    ''' </summary>
    Public dblAxleWeights() As Double
    Public dblAxleSpacing(9) As Double
    Property bIsCodeVehicle As Boolean
    Property bIsInternalVehicle As Boolean
    Property bIsLiveLoadItem As Boolean
    Public dblSecForcesLLIM(9, 10, 2, 1) As Double
    Property dblInvRF As Double
    Property dblOpRF As Double
    Property dblTotalWt As Double
    Property strInvLocation As String
    Property strOpLocation As String
    Public dblSlabRating(7, 1) As Double
    Public dblFloorRating(7, 1) As Double
    Public dblExtWallRating(4, 1) As Double
    Public dblIntWallRating(1, 1) As Double
    Property strVehicleType As String

    Sub New()

        strVehicleName = ""
        bIsCodeVehicle = False
        bIsInternalVehicle = False
        iNoOfAxles = 0
        dblTotalWt = 0.0
        bIsLiveLoadItem = False
        ' New vehicles default to the "Design" type and are marked as neither a code vehicle, an
        ' internal vehicle nor a live-load item.
        strVehicleType = "Design"

        ' Clears indices 0 through 9, matching both IO arrays' bounds, while dblAxleSpacing and
        ' the other bounded arrays keep their default zeros.
        For iCount As Int32 = 0 To 9
            dblAxleWeightsIO(iCount) = 0.0
            dblAxleSpacingIO(iCount) = 0.0
        Next


    End Sub
End Class
