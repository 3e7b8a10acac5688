' Builds the fixed sign-convention text for reports, defining section direction and moment, shear
' and axial signs separately for slabs and floors versus walls.
Partial Module ReportWriter

    Public Function GetSignConvention() As String
        Dim str As String

        ' Doubled vbCrLf puts a blank line after the heading and each group, and the closing
        ' triple vbCrLf leaves two blank lines after the text.
        str = "*** Sign Convention ***" & vbCrLf & vbCrLf & _
            "Slab and Floor-" & vbCrLf & _
            "Sections increase from left to right.  Positive moments cause tension on bottom" & vbCrLf & _
            "face.  Positive shear forces act up on left side of section and down on right side" & vbCrLf & _
            "of section.  Positive axial forces are tensile." & vbCrLf & vbCrLf & _
            "Walls-" & vbCrLf & _
            "Sections increase from top to bottom.  Positive moments cause tension on left" & vbCrLf & _
            "face.  Positive shear forces act right on top side of section and left on bottom" & vbCrLf & _
            "side of section.  Positive axial forces are tensile." & vbCrLf & vbCrLf & vbCrLf

        Return str
    End Function

End Module
