''' <summary>
''' Holds material and soil properties as auto-properties, with the constructor presetting the
''' IO-suffixed unit weights and surcharge depth along with strengths, friction angle, elastic
''' modulus and factors. The unsuffixed counterparts such as dblConcWt, dblSoilWt, dblPvmtWt,
''' dblWaterWt and dblUserSurchargeDepth, together with iModRatio, dblBeta1, dblRhoBalanced and the
''' temp fill factors, stay zero until a caller sets them.
''' </summary>
Public Class cls_Materials
    Property dblConcWtIO As Double
    Property dblConcWt As Double
    Property dblConcCompStr As Double
    Property dblSoilWtIO As Double
    Property dblSoilWt As Double
    Property dblPvmtWtIO As Double
    Property dblPvmtWt As Double
    Property dblWaterWtIO As Double
    Property dblWaterWt As Double
    Property dblSoilStructFactorTrench As Double
    Property dblFillInterFactor As Double
    Property dblUserSurchargeDepthIO As Double
    Property dblUserSurchargeDepth As Double
    Property dblSoilIntFricAng As Double
    Property dblReinfYieldStr As Double
    Property iReinfGrade As Int32
    Property iModRatio As Integer
    Property dblBeta1 As Double
    Property dblRhoBalanced As Double
    Property dblReinfModOfElasticity As Double
    Property dblMaxAggSize As Double
    Property dblReinfStressLimit As Double
    Property dblTempFillInterFactorIndex As Double
    Property dblTempFillInterFactor As Double


    ''' <summary>
    ''' Anything not assigned here stays at the numeric default of zero, so reading it before a
    ''' caller sets it yields 0.
    ''' </summary>
    Sub New()
        dblConcWtIO = 0.15
        dblConcCompStr = 4.0
        dblSoilWtIO = 0.12
        dblSoilIntFricAng = 30.0
        dblWaterWtIO = 0.0624
        dblPvmtWtIO = 0.15
        dblReinfYieldStr = 60.0
        iReinfGrade = 706
        dblSoilStructFactorTrench = 1.0
        dblUserSurchargeDepthIO = 2.0
        dblFillInterFactor = 1.15
        dblReinfModOfElasticity = 29000.0
        dblMaxAggSize = 0.75
        ' Starts equal to dblReinfYieldStr but is a separate value, so changing the yield strength
        ' later does not update this limit.
        dblReinfStressLimit = 60.0
    End Sub


End Class
