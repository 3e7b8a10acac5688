''' <summary>
''' Stores geometry for up to ten members, each with two end nodes, plus 24 degree-of-freedom
''' numbers.
''' </summary>
Public Class cls_StructAnalysis
    Public dblMembLength(9) As Double
    Public dblMembArea(9) As Double
    Public dblMembMomentI(9) As Double
    Public iNoOfMembers As Int32
    Public iNoOfNodes As Int32
    Public dblTheta(9) As Double
    Public iNodes(9, 1) As Int32
    Public iDOF(23) As Int32
  
End Class
