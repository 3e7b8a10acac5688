''' <summary>
''' Stores ten 6×6 member stiffness and transformation matrices plus one 24×24 joint stiffness
''' matrix.
''' </summary>
Public Class cls_JointStiffness
    Public dblMStiff(9, 5, 5) As Double
    Public dblTransfrom(9, 5, 5) As Double
    Public dblJointStiff(23, 23) As Double
    Public iNoDOF As Int32
End Class
