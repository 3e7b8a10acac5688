''' <summary>
''' These tests rate culvert slabs through LoadRating.GetSlabRating on a frame that Rate builds.
''' Rate takes the dead-load forces from the program's own structural analysis and scales them into
''' a live-load envelope, and the vehicle passed in receives a factor for each section in
''' dblSlabRating. The tests compare those factors as steel spacing, live-load size and cell count
''' change. They also check that ReportWriter lists them per vehicle and that ConvertInput sets the
''' total weight.
''' </summary>
Public Class RatingTests

    ' Rates the slab of an 8 ft x 6 ft culvert under 1 ft of fill as PerformLRFR does, with the
    ' program's own analysis of a uniform roof load as DC, and dblLL times those forces, split
    ' by sign, as the LL+IM envelope (column 0 negative, column 1 positive).
    Private Function Rate(ByVal iCells As Integer, ByVal v As cls_Vehicle, Optional ByVal Setup As Action(Of Classes) = Nothing, Optional ByVal dblLL As Double = 0.5) As cls_Rating
        Dim c As New Classes
        c.Geometry.iNoOfCells = iCells
        c.Geometry.dblCellSpanIO = 8 : c.Geometry.dblCellHeightIO = 6 : c.Geometry.dblFillDepthIO = 1
        c.Geometry.dblSlabThick = 10 : c.Geometry.dblFloorThick = 10 : c.Geometry.dblExtWallThick = 10 : c.Geometry.dblIntWallThick = 10
        ' Setup runs after ConvertInput, so its changes are the last values written before the
        ' analysis and rating read them.
        Call New ProgRoutine().ConvertInput(c)
        If Setup IsNot Nothing Then Setup(c)
        c.StructAnalysis = StructAnalysis.GetStructureGeometry(c.Geometry)
        ' GetSectionForces needs both the frame geometry and the joint stiffness, so these two
        ' steps must come first.
        c.JointStiffness = StructAnalysis.GetJointStiffnessMatrix(c.Materials, c.CulvertOptions, c.StructAnalysis)
        ' Only the roof members 0 to iCells-1 get the uniform load. The other members stay at
        ' zero, and the axial and point-load arrays passed below are empty, so DC comes from this
        ' roof load alone.
        Dim q(9, 0, 3) As Double
        For m = 0 To iCells - 1
            q(m, 0, 0) = 0.05 : q(m, 0, 2) = 0.05 : q(m, 0, 3) = 1
        Next
        c.SectionForces.dblSecForcesDC = StructAnalysis.GetSectionForces(q, New Double(9, 0, 2) {}, New Double(9, 0, 1) {}, c.CulvertOptions, c.StructAnalysis, c.JointStiffness).dblSectionForces
        ' The envelope is indexed by member, 11 stations, 3 force terms and sign, and only members
        ' 0 and 1 are filled. For example, with dblLL 0.5 a DC value of -40 gives (-20, 0), and
        ' +30 gives (0, 15).
        Dim LL(9, 10, 2, 1) As Double
        For Each m In {0, 1}
            For s = 0 To 10
                For k = 0 To 2
                    LL(m, s, k, 0) = Math.Min(0, dblLL * c.SectionForces.dblSecForcesDC(m, s, k))
                    LL(m, s, k, 1) = Math.Max(0, dblLL * c.SectionForces.dblSecForcesDC(m, s, k))
                Next
            Next
        Next
        ' The vehicle v receives its per-section factors as a side effect, while the returned
        ' cls_Rating holds the governing inventory factor and where it occurs.
        Return LoadRating.GetSlabRating(c.Geometry, c.Materials, c.ConcreteCover, c.LoadFactors, c.StructAnalysis, c.SectionForces, c.ResistFactors, c.CulvertOptions, LL,
                                        c.SlabRatingTopCorner, c.SlabRatingTopLtWall, c.SlabRatingTopRtWall, c.SlabRatingBtmExt, c.SlabRatingBtmInt, v)
    End Function

    <Fact>
    Public Sub OneCellSlabFactorsFollowSteelAndLiveLoad()
        Dim v As New cls_Vehicle, More As New cls_Vehicle, Heavy As New cls_Vehicle
        Dim r = Rate(1, v)
        Rate(1, More, Sub(c)
                          c.SlabRatingTopCorner.dblSpa = 4
                          c.SlabRatingBtmExt.dblSpa = 4
                      End Sub)
        Rate(1, Heavy, dblLL:=1.0)
        For i = 0 To 2
            ' Finite and positive only when each section reads the live load of its own sign.
            Assert.InRange(v.dblSlabRating(i, 0), 1.0, 50.0)
        Next
        For i = 0 To 1
            ' A spacing of 4 puts more bars in the same width, which raises the capacity and
            ' therefore the factor, for the first two sections.
            Assert.True(More.dblSlabRating(i, 0) > v.dblSlabRating(i, 0))
            ' The dead effect is unchanged, so doubling the live effect exactly halves the
            ' capacity-minus-dead over live ratio, to 9 digits.
            Assert.Equal(v.dblSlabRating(i, 0) / 2, Heavy.dblSlabRating(i, 0), 9)
        Next
        ' The inventory factor is the lowest of the three section factors, and here it falls at
        ' midspan.
        Assert.Equal(Math.Min(Math.Min(v.dblSlabRating(0, 0), v.dblSlabRating(1, 0)), v.dblSlabRating(2, 0)), r.dblInvRF)
        Assert.Equal("Slab - Flexure at Midspan", r.strInvLocation)
    End Sub

    <Fact>
    Public Sub ThreeCellSlabRatesEachSectionWithItsOwnBars()
        Dim Base As New cls_Vehicle
        Rate(3, Base)
        ' Three cells give eight rated slab sections, indices 0 to 7.
        For i = 0 To 7
            Assert.InRange(Base.dblSlabRating(i, 0), 1.0, 50.0)
        Next
        ' More steel in one object changes only the rows (flexure, shear) that rate its bars.
        Dim Bars As Func(Of Classes, cls_RatingReinf)() = {Function(c) c.SlabRatingTopCorner, Function(c) c.SlabRatingTopLtWall,
            Function(c) c.SlabRatingTopRtWall, Function(c) c.SlabRatingBtmExt, Function(c) c.SlabRatingBtmInt}
        ' Each entry lists the section indices whose factor moves when the matching reinforcement
        ' object gets a spacing of 4. For example, the top corner bars change sections 0 and 5.
        Dim Expected = {"0 5", "2 6", "3 7", "1", "4"}
        For b = 0 To 4
            Dim v As New cls_Vehicle
            Rate(3, v, Sub(c) Bars(b)(c).dblSpa = 4)
            Assert.Equal(Expected(b), String.Join(" ", Enumerable.Range(0, 8).Where(Function(i) v.dblSlabRating(i, 0) <> Base.dblSlabRating(i, 0))))
        Next
    End Sub

    <Fact>
    Public Sub SummaryTableListsEachRatedVehiclesFactors()
        Dim Code As New cls_Vehicle With {.bIsCodeVehicle = True, .bIsLiveLoadItem = True}
        Dim Legal As New cls_Vehicle With {.strVehicleName = "Dump Truck", .strVehicleType = "Legal", .bIsLiveLoadItem = True}
        Dim Idle As New cls_Vehicle With {.strVehicleName = "Idle Truck"}
        Dim Hinged As Action(Of Classes) = Sub(c)
                                               c.CulvertOptions.bIsWallHinged = True
                                               c.CulvertOptions.bIsShearCapacityExcluded = True
                                           End Sub
        Rate(1, Code, Hinged)
        Rate(1, Legal, Hinged, 0.25)
        Dim Options As New cls_CulvOptions With {.bIsWallHinged = True, .bIsShearCapacityExcluded = True}
        Dim List As New Collection From {Code, Idle, New cls_Vehicle With {.bIsCodeVehicle = True, .bIsLiveLoadItem = True}, Legal}
        ' The options match the Hinged setup used in Rate, so the table leaves out what that run
        ' did not compute, such as shear.
        Dim Table = ReportWriter.GetRatingSummaryTable(New cls_Geometry, Options, List)

        Dim Lines = Table.Split({vbCrLf}, StringSplitOptions.None)
        Dim Row = Function(s As String) Lines.SkipWhile(Function(l) l <> s).First(Function(l) l.StartsWith("Slab - Flexure at Midspan"))
        ' A code vehicle's row is titled "HL93" and ends with both columns, 0 and 1. The legal
        ' truck's row ends with column 1 only.
        Assert.EndsWith(vbTab & Code.dblSlabRating(1, 0).ToString("0.00") & vbTab & Code.dblSlabRating(1, 1).ToString("0.00"), Row("HL93"))
        Assert.EndsWith(vbTab & Legal.dblSlabRating(1, 1).ToString("0.00"), Row("Dump Truck"))
        ' The list holds two code vehicles, yet only one HL93 block is written.
        Assert.Equal(1, Lines.Count(Function(l) l = "HL93"))
        Assert.DoesNotContain("Idle Truck", Table)
        ' Rows not computed in this run are left out.
        Assert.DoesNotContain("Floor - Flexure near Exterior Wall", Table)
        Assert.DoesNotContain("Shear", Table)
    End Sub

    <Fact>
    Public Sub ConvertInputSetsTheWeightTheRatingSummaryMultiplies()
        Dim c As New Classes
        Dim v As New cls_Vehicle With {.iNoOfAxles = 3}
        v.dblAxleWeightsIO(0) = 12 : v.dblAxleWeightsIO(1) = 34 : v.dblAxleWeightsIO(2) = 34
        c.VehicleList.Add(v)
        Call New ProgRoutine().ConvertInput(c)
        ' The axle weights add up: 12 + 34 + 34 = 80.
        Assert.Equal(80.0, v.dblTotalWt)
    End Sub
End Class
