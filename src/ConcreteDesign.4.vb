' Sizes an interior culvert wall as a reinforced column, checking a top and a bottom critical
' section and adding 0.5 in to the thickness until every check passes. Each pass reads factored
' and service section forces at the two critical points from the analysis arrays and raises
' moments to a minimum eccentricity. It then sends those forces to GetColumnDesign and takes the
' larger required steel area, bumping it up to the shrinkage and temperature minimum if needed.
' Finally it scans the bar size-and-spacing table, checking crack control through
' GetCrackControlSpacing when service tension is high enough. Any exception inside the Try block
' thickens the wall and restarts the pass, until the design passes or the thickness exceeds
' MyGeometry.dblMaxMembThick. Report text builds up across every attempt and is returned with the
' final thickness and bar data.
Imports System.Math
Imports System.Object
Partial Module ConcreteDesign

    ''' <summary>
    ''' Returns the thickness reached when the iteration stops, whether or not it is within
    ''' MyGeometry.dblMaxMembThick. The returned bar data is whatever the last attempt wrote into
    ''' BarData. Callers compare the returned thickness with their input thickness to tell whether a
    ''' reanalysis is needed.
    ''' </summary>
    Public Function GetIntWallDesign(ByVal MyGeometry As cls_Geometry, _
                                     ByVal MyMaterials As cls_Materials, _
                                     ByVal MyConcreteCover As cls_ConcreteCover, _
                                     ByVal MyLoadFactors As cls_LoadFactors, _
                                     ByVal MyStructAnalysis As cls_StructAnalysis, _
                                     ByVal MySectionForces As cls_SectionForces, _
                                     ByVal MyResistFactors As cls_ResistFactors, _
                                     ByVal MyCulvOptions As cls_CulvOptions) _
                                As cls_IntWallDesign

        ' ***************************************************************************************
        ' *** Design interior wall.
        ' ***
        ' *** Input:  Pointer to cls_Geometry
        ' ***         Pointer to cls_Materials
        ' ***         Pointer to cls_ConcreteCover
        ' ***         Pointer to cls_LoadFactors
        ' ***         Pointer to cls_StructAnalysis
        ' ***         Pointer to cls_SectionForces
        ' ***         Pointer to cls_ResistFactors
        ' ***         Pointer to cls_CulvOptions
        ' *** Output: Return interior wall thickness & governing reinforcing bar,
        ' ***         Return design report.
        ' ***************************************************************************************

        Dim MyStdFun As New StdFun
        ' The top and bottom section property objects are filled the same way. Only their
        ' dblSecHeight is changed later, in the Catch block, so both column designs always see the
        ' current trial thickness.
        Dim TopColumnProps As New cls_ColumnProperties
        Dim BtmColumnProps As New cls_ColumnProperties
        Dim TopColumnDesign As New cls_ColumnDesign
        Dim BtmColumnDesign As New cls_ColumnDesign
        Dim ColumnCapacity As New cls_ColumnCapacity
        Dim MyCrackControl As New cls_CrackControl
        ' SpaceTbl1 is scanned by index through its dblArea, dblSpacing and iSize members. The
        ' searches below assume its entries are ordered so that moving to a higher index gives a
        ' heavier arrangement.
        Dim SpaceTbl1 As New cls_ReinfSizeAndSpacingTable1
        Dim BarData As New str_ReinfData
        ' This single Exception object is used as a jump signal. Each "Throw ex" below lands in
        ' the Catch, which thickens the wall. Because "Catch ex" assigns the caught exception to
        ' this same variable, any later Throw raises whichever exception was caught last, and the
        ' same Catch still receives it.
        Dim ex As New Exception
        ' Every section-force read below uses iNoOfCells + 1 as its first index, so all wall
        ' forces come from that single slot of the analysis arrays.
        Dim iNoOfCells As Integer = MyGeometry.iNoOfCells
        Dim dblCellHeight As Double = MyGeometry.dblCellHeight
        Dim dblIntWallThick As Double = MyGeometry.dblIntWallThick
        Dim dblHaunch = MyGeometry.dblHaunch
        Dim dblTroughHeight = MyGeometry.dblTroughHeight
        Dim dblSlabThick As Double = MyGeometry.dblSlabThick
        Dim dblFloorThick As Double = MyGeometry.dblFloorThick
        Dim dblIntegralWearThick As Double = MyGeometry.dblIntegralWearThick
        Dim dblMudMatThick As Double = MyGeometry.dblMudMatThick
        Dim dblMembLength = MyStructAnalysis.dblMembLength
        ' These are the factored (Str) and service (Ser) force tables, each in three variants a, b
        ' and c. Their second index is the position along the member in tenths, so position Xc is
        ' read at indices Int(Xc * 10) and Ceiling(Xc * 10).
        Dim dblSecForcesStr1a(,,,) As Double = MySectionForces.dblSecForcesStr1a
        Dim dblSecForcesStr1b(,,,) As Double = MySectionForces.dblSecForcesStr1b
        Dim dblSecForcesStr1c(,,,) As Double = MySectionForces.dblSecForcesStr1c
        Dim dblSecForcesStr2a(,,,) As Double = MySectionForces.dblSecForcesStr2a
        Dim dblSecForcesStr2b(,,,) As Double = MySectionForces.dblSecForcesStr2b
        Dim dblSecForcesStr2c(,,,) As Double = MySectionForces.dblSecForcesStr2c
        Dim dblSecForcesSer1a(,,,) As Double = MySectionForces.dblSecForcesSer1a
        Dim dblSecForcesSer1b(,,,) As Double = MySectionForces.dblSecForcesSer1b
        Dim dblSecForcesSer1c(,,,) As Double = MySectionForces.dblSecForcesSer1c
        ' The same typical cover is used for both faces of both sections and is also passed to the
        ' crack control spacing calculation.
        Dim dblEdgeClTypical As Double = MyConcreteCover.dblEdgeClTypical
        Dim drModRatio = MyMaterials.iModRatio
        ' The exposure factor for walls is used only as an argument to GetCrackControlSpacing.
        Dim drExposureFactor As Double = MyLoadFactors.dblExposureFactorWalls
        Dim Xc As Double
        ' wl_critpt and wr_critpt keep the top and bottom critical points only so they can be
        ' printed in the report after the column designs run.
        Dim wl_critpt As Double
        Dim wr_critpt As Double
        Dim dblFacingDepth As Double
        Dim dblIntWallHeight As Double
        Dim dblMinEccentricity As Double
        Dim dblModOfRupture As Double
        Dim dblSectArea As Double
        Dim dblSectModulus As Double
        ' DesignForce and DesignForceBtm each have rows 0 to 11 and two columns. Rows 0 to 5 come
        ' from the Str1 tables and rows 6 to 11 from the Str2 tables. Column 0 holds the force
        ' read from third index 0, and column 1 holds the moment magnitude.
        Dim DesignForce(11, 1) As Double
        Dim DesignForceBtm(11, 1) As Double
        ' ServiceForce rows 0 to 2 are the top section for variants a, b and c, and rows 3 to 5
        ' are the bottom section. These rows are never raised by the minimum eccentricity.
        Dim ServiceForce(5, 1) As Double
        Dim drAdjWallStress(11) As Double
        Dim dblReqdAsTens As Double
        Dim dblAs As Double
        Dim dblReinfStressLimit As Double
        ' dblReinfStressLimit is entered as a percentage of yield. Example: 60 with a yield
        ' strength of 60 gives 36. Without the option, the limit is the full yield strength, and
        ' crack-control selection compares the working stress fs against it.
        If MyCulvOptions.bIsReinfStressLimited = True Then
            dblReinfStressLimit = MyMaterials.dblReinfStressLimit / 100.0# * MyMaterials.dblReinfYieldStr
        Else
            dblReinfStressLimit = MyMaterials.dblReinfYieldStr
        End If
        ' dblMaxStress and dblMinW are set only when crack control applies. They carry the largest
        ' service moment and the smallest service force into GetCrackControlSpacing.
        Dim dblMaxStress As Double
        Dim dblMinW As Double
        Dim dblReqdSpacing As Double
        Dim dblMaxSpacing As Double
        ' iNumPts is the last DesignForce row passed to GetColumnDesign and the last row raised by
        ' the minimum eccentricity: 5 without the Str2 rows, 11 with them.
        Dim iNumPts As Integer
        ' intCritSpacingNo is the current SpaceTbl1 index. It is reset on each thickness attempt
        ' and only increases within an attempt.
        Dim intCritSpacingNo As Integer
        Dim bIsReinfShear As Boolean
        ' bIsWallThickInadequate controls the outer Do loop. The Catch sets it to True and the end
        ' of a successful Try sets it to False.
        Dim bIsWallThickInadequate As Boolean
        ' bIsCrackSpaceOK becomes True when any service row shows enough tension for crack control
        ' to apply. It then selects the crack-control branch of the bar search.
        Dim bIsCrackSpaceOK As Boolean

        '*** Initial wall/column data.

        Dim OutputSt As String = "****************************" & vbNewLine
        OutputSt = OutputSt & "*** Interior Wall Design ***" & vbNewLine
        OutputSt = OutputSt & "****************************" & vbNewLine & vbNewLine
        OutputSt = OutputSt & "Interior wall reinforcing will be equally distributed to " & _
                              "each face of the wall." & vbNewLine & vbNewLine
        ' Each section is a 12 in wide strip, as deep as the wall is thick. The tension and
        ' compression ratios of 0.5 split the steel equally between the two faces, which the
        ' report header states.
        TopColumnProps.dblSecHeight = dblIntWallThick
        TopColumnProps.dblSecWidth = 12.0#
        TopColumnProps.dblEdgeClTens = dblEdgeClTypical
        TopColumnProps.dblEdgeClComp = dblEdgeClTypical
        TopColumnProps.dblRatioTens = 0.5
        TopColumnProps.dblRatioComp = 0.5
        ' A zero minimum tension area leaves any minimum to GetColumnDesign and to the shrinkage
        ' and temperature check that follows it.
        TopColumnProps.dblMinAsTens = 0.0#
        TopColumnProps.bIsExtWall = False
        ' The bottom section starts with the same properties as the top. The two sections differ
        ' only in the forces given to them.
        BtmColumnProps.dblSecHeight = dblIntWallThick
        BtmColumnProps.dblSecWidth = 12.0#
        BtmColumnProps.dblEdgeClTens = dblEdgeClTypical
        BtmColumnProps.dblEdgeClComp = dblEdgeClTypical
        BtmColumnProps.dblRatioTens = 0.5
        BtmColumnProps.dblRatioComp = 0.5
        BtmColumnProps.dblMinAsTens = 0.0#
        BtmColumnProps.bIsExtWall = False
        ' The depth passed to FindCritPt for the top section is the slab thickness less the
        ' integral wearing thickness. Example: 12 and 0.5 give 11.5.
        dblFacingDepth = dblSlabThick - dblIntegralWearThick
        ' The value passed to FindCritPt for the bottom section is the floor thickness less the
        ' mud mat thickness. It is not the cell height.
        dblIntWallHeight = dblFloorThick - dblMudMatThick
        ' dblMinEccentricity is 0.6 + 0.03 * thickness, never below 1.0, and it stays at 1.0 up to
        ' about 13.33 in. Example: 10 in gives 0.9, so the ratio is 1.0; 20 in gives 1.2. This
        ' value, dblSectArea and dblSectModulus start from the input thickness and are recomputed
        ' whenever the wall is thickened.
        dblMinEccentricity = Max(0.6 + 0.03 * dblIntWallThick, 1.0#)
        ' Example: a compressive strength of 4 gives 0.24 * 2 = 0.48, so the crack-control trigger
        ' below is a service stress under -0.384.
        dblModOfRupture = 0.24 * Sqrt(MyMaterials.dblConcCompStr)
        ' For a 12 in strip, the area is 12t and the section modulus is 12t^2/6 = 2t^2. Example: t
        ' = 10 gives an area of 120 and a modulus of 200.
        dblSectArea = dblIntWallThick * 12.0#
        dblSectModulus = 2.0# * dblIntWallThick ^ 2.0#

        '*** Determine if shear is being considered.

        bIsReinfShear = False
        ' Without a qualifying vehicle, only rows 0 to 5 are filled and used.
        iNumPts = 5
        ' The loop looks for any vehicle that is a live-load item but not a code vehicle. Only one
        ' such vehicle is needed, so the loop stops at the first match. Its members are resolved
        ' at run time because Item is typed Object.
        For Each Item As Object In frm_01_MainAppForm.TheCulvert.VehicleList
            If Item.bIsLiveLoadItem = True And _
               Item.bIsCodeVehicle = False Then
                ' Finding such a vehicle turns on the Str2 rows 6 to 11 for both sections, which
                ' is why iNumPts grows to 11.
                bIsReinfShear = True
                iNumPts = 11
                Exit For
            End If
        Next

        '*************************************
        '*** Begin wall thickness iteration.
        '*************************************

        bIsWallThickInadequate = True
        ' Each pass re-reads every force, re-runs both column designs and repeats the bar search
        ' from the first table entry using the current dblIntWallThick. The section forces
        ' themselves do not change between passes, because the analysis arrays are never refreshed
        ' here.
        Do While bIsWallThickInadequate = True

            '*****************
            '*** Section @ top
            '*****************

            '*** Get critical checking point for wall loading.

            Xc = CDbl(MyStdFun.FindCritPt(MyGeometry, _
                                          MyCulvOptions, _
                                          MyStructAnalysis, _
                                          dblFacingDepth, _
                                          0.0#, _
                                          "Int Wall - Top - Flexure"))

            '*** Interpolate forces @ wall and distribute effects
            '*** uniformly across the wall thickness.

            wl_critpt = Xc

            '*** Positive moment @ bottom face of top section.

            DesignForce(0, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                               dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
            ' Every read brackets Xc between the tenth points below and above it. Example: Xc =
            ' 0.237 uses indices 2 and 3 with bounds 0.2 and 0.3. Column 0 is the negated value at
            ' third index 0. Column 1 is the larger magnitude of the two third-index-2 entries, so
            ' it is never negative. Xc * 10 must stay within the array's second dimension; these
            ' reads sit outside the Try, so a bad index would not reach the thickening logic.
            DesignForce(0, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                    Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Negative moment @ top face of top section.

            DesignForce(1, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                               dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ' Each odd row reuses the even row's moment. Within a pair only column 0 differs,
            ' coming from fourth index 1 instead of 0.
            DesignForce(1, 1) = DesignForce(0, 1)

            '*** Positive moment @ bottom face of middle section.

            DesignForce(2, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                               dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
            ' Rows 2 and 3 repeat the same reads as rows 0 and 1, using the b variant of the
            ' factored forces.
            DesignForce(2, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                    Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Negative moment @ top face of middle section.

            DesignForce(3, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                               dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            DesignForce(3, 1) = DesignForce(2, 1)

            '*** Positive moment @ bottom face of bottom section.

            DesignForce(4, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                               dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
            ' Rows 4 and 5 use the c variant.
            DesignForce(4, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                    Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Negative moment @ top face of bottom section.

            DesignForce(5, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                               dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            DesignForce(5, 1) = DesignForce(4, 1)

            '*** Positive moment @ bottom of top section, service limit state.

            ServiceForce(0, 0) = -MyStdFun.Interpolate(Xc, _
                                                (Int(Xc * 10.0)) / 10.0, _
                                                Ceiling(Xc * 10.0) / 10.0, _
                                                dblSecForcesSer1a(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                dblSecForcesSer1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ' Service column 0 reads fourth index 1, while the factored even rows read fourth
            ' index 0. Service column 1 takes the larger moment magnitude in the same way as the
            ' factored rows.
            ServiceForce(0, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                     Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Positive moment @ bottom of middle section, service limit state.

            ServiceForce(1, 0) = -MyStdFun.Interpolate(Xc, _
                                                (Int(Xc * 10.0)) / 10.0, _
                                                Ceiling(Xc * 10.0) / 10.0, _
                                                dblSecForcesSer1b(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                dblSecForcesSer1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ServiceForce(1, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                     Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Positive moment @ bottom of bottom section, service limit state.

            ServiceForce(2, 0) = -MyStdFun.Interpolate(Xc, _
                                                (Int(Xc * 10.0)) / 10.0, _
                                                Ceiling(Xc * 10.0) / 10.0, _
                                                dblSecForcesSer1c(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                dblSecForcesSer1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ' This is the last of the three top-section service rows. The bottom section fills
            ' rows 3 to 5 with the same pattern.
            ServiceForce(2, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                     Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            ' When this flag is False, rows 6 to 11 are never written and keep their initial
            ' zeros. The column design ignores them anyway, because it receives iNumPts = 5.
            If bIsReinfShear = True Then

                '*** Positive moment @ bottom face of top section.

                DesignForce(6, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
                ' Rows 6 to 11 mirror rows 0 to 5 exactly, using the Str2 a, b and c tables
                ' instead of Str1.
                DesignForce(6, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                        Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

                '*** Negative moment @ top face of top section.

                DesignForce(7, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
                ' This pairing matches rows 1, 3 and 5: same moment, different force column.
                DesignForce(7, 1) = DesignForce(6, 1)

                '*** Positive moment @ bottom face of middle section.

                DesignForce(8, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
                DesignForce(8, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                        Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

                '*** Negative moment @ top face of middle section.

                DesignForce(9, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
                DesignForce(9, 1) = DesignForce(8, 1)

                '*** Positive moment @ bottom face of bottom section.

                DesignForce(10, 0) = -MyStdFun.Interpolate(Xc, _
                                                    (Int(Xc * 10.0)) / 10.0, _
                                                    Ceiling(Xc * 10.0) / 10.0, _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
                DesignForce(10, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                           (Int(Xc * 10.0)) / 10.0, _
                                                           Ceiling(Xc * 10.0) / 10.0, _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                         Abs(MyStdFun.Interpolate(Xc, _
                                                           (Int(Xc * 10.0)) / 10.0, _
                                                           Ceiling(Xc * 10.0) / 10.0, _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

                '*** Negative moment @ top face of bottom section.

                DesignForce(11, 0) = -MyStdFun.Interpolate(Xc, _
                                                    (Int(Xc * 10.0)) / 10.0, _
                                                    Ceiling(Xc * 10.0) / 10.0, _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
                ' This is the last Str2 row for the top section. Both arrays are rebuilt on every
                ' thickness pass, so stale values from an earlier pass cannot remain in rows that
                ' are filled.
                DesignForce(11, 1) = DesignForce(10, 1)
            End If

            '*** Adjust force effects for haunching, use straight line.

            For i = 0 To iNumPts
                ' Each moment is raised to at least the axial force times dblMinEccentricity.
                ' Example: axial 30 gives a moment of at least 30 with a ratio of 1.0, and at
                ' least 36 with 1.2. A negative axial force gives a negative product, so the
                ' moment stays as read. Only rows 0 to iNumPts are adjusted, matching the rows
                ' filled above.
                DesignForce(i, 1) = Max(DesignForce(i, 1), _
                                    DesignForce(i, 0) * dblMinEccentricity)
            Next

            '*************************
            '*** Section @ bottom of wall
            '*************************

            Xc = CDbl(MyStdFun.FindCritPt(MyGeometry, _
                                          MyCulvOptions, _
                                          MyStructAnalysis, _
                                          dblIntWallHeight, _
                                          0.0#, _
                                          "Int Wall - Btm - Flexure"))

            ' The bottom section repeats the top-section reads at the second critical point. Its
            ' results go into DesignForceBtm and ServiceForce rows 3 to 5.
            wr_critpt = Xc

            '*** Positive moment @ bottom face of top section.

            DesignForceBtm(0, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                               dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
            ' This uses the same bracketing and sign convention as the top section's row 0. Only
            ' the critical point Xc differs.
            DesignForceBtm(0, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                    Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                      dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Negative moment @ top face of top section.

            DesignForceBtm(1, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1a(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                               dblSecForcesStr1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ' Same pairing as the top section: the odd row copies the moment and keeps its own
            ' force from fourth index 1.
            DesignForceBtm(1, 1) = DesignForceBtm(0, 1)

            '*** Positive moment @ bottom face of middle section.

            DesignForceBtm(2, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                               dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
            DesignForceBtm(2, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                    Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                      dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Negative moment @ top face of middle section.

            DesignForceBtm(3, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1b(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                               dblSecForcesStr1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            DesignForceBtm(3, 1) = DesignForceBtm(2, 1)

            '*** Positive moment @ bottom face of bottom section.

            DesignForceBtm(4, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                               dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
            DesignForceBtm(4, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                    Abs(MyStdFun.Interpolate(Xc, _
                                                      (Int(Xc * 10.0)) / 10.0, _
                                                      Ceiling(Xc * 10.0) / 10.0, _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                      dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Negative moment @ top face of bottom section.

            DesignForceBtm(5, 0) = -MyStdFun.Interpolate(Xc, _
                                               (Int(Xc * 10.0)) / 10.0, _
                                               Ceiling(Xc * 10.0) / 10.0, _
                                               dblSecForcesStr1c(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                               dblSecForcesStr1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            DesignForceBtm(5, 1) = DesignForceBtm(4, 1)

            '*** Positive moment @ bottom of top section, service limit state.

            ServiceForce(3, 0) = -MyStdFun.Interpolate(Xc, _
                                                (Int(Xc * 10.0)) / 10.0, _
                                                Ceiling(Xc * 10.0) / 10.0, _
                                                dblSecForcesSer1a(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                dblSecForcesSer1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ' The bottom service rows 3 to 5 use fourth index 1 for the force and the larger
            ' moment magnitude for column 1, like rows 0 to 2.
            ServiceForce(3, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                     Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                       dblSecForcesSer1a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Positive moment @ bottom of middle section, service limit state.

            ServiceForce(4, 0) = -MyStdFun.Interpolate(Xc, _
                                                (Int(Xc * 10.0)) / 10.0, _
                                                Ceiling(Xc * 10.0) / 10.0, _
                                                dblSecForcesSer1b(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                dblSecForcesSer1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ServiceForce(4, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                     Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                       dblSecForcesSer1b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            '*** Positive moment @ bottom of bottom section, service limit state.

            ServiceForce(5, 0) = -MyStdFun.Interpolate(Xc, _
                                                (Int(Xc * 10.0)) / 10.0, _
                                                Ceiling(Xc * 10.0) / 10.0, _
                                                dblSecForcesSer1c(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                dblSecForcesSer1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
            ' After this read, all six service rows are filled. The crack check and the max/min
            ' searches use all six.
            ServiceForce(5, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                     Abs(MyStdFun.Interpolate(Xc, _
                                                       (Int(Xc * 10.0)) / 10.0, _
                                                       Ceiling(Xc * 10.0) / 10.0, _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                       dblSecForcesSer1c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

            ' The bottom section includes the Str2 rows only under the same vehicle condition as
            ' the top, so both designs see the same iNumPts.
            If bIsReinfShear = True Then

                '*** Positive moment @ bottom face of top section.

                DesignForceBtm(6, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
                DesignForceBtm(6, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                        Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                          dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

                '*** Negative moment @ top face of top section.

                DesignForceBtm(7, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                   dblSecForcesStr2a(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
                DesignForceBtm(7, 1) = DesignForceBtm(6, 1)

                '*** Positive moment @ bottom face of middle section.

                DesignForceBtm(8, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
                DesignForceBtm(8, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                        Abs(MyStdFun.Interpolate(Xc, _
                                                          (Int(Xc * 10.0)) / 10.0, _
                                                          Ceiling(Xc * 10.0) / 10.0, _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                          dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

                '*** Negative moment @ top face of middle section.

                DesignForceBtm(9, 0) = -MyStdFun.Interpolate(Xc, _
                                                   (Int(Xc * 10.0)) / 10.0, _
                                                   Ceiling(Xc * 10.0) / 10.0, _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                   dblSecForcesStr2b(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
                DesignForceBtm(9, 1) = DesignForceBtm(8, 1)

                '*** Positive moment @ bottom face of bottom section.

                DesignForceBtm(10, 0) = -MyStdFun.Interpolate(Xc, _
                                                    (Int(Xc * 10.0)) / 10.0, _
                                                    Ceiling(Xc * 10.0) / 10.0, _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 0, 0), _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 0))
                DesignForceBtm(10, 1) = Max(Abs(MyStdFun.Interpolate(Xc, _
                                                           (Int(Xc * 10.0)) / 10.0, _
                                                           Ceiling(Xc * 10.0) / 10.0, _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 2, 0), _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 0))), _
                                         Abs(MyStdFun.Interpolate(Xc, _
                                                           (Int(Xc * 10.0)) / 10.0, _
                                                           Ceiling(Xc * 10.0) / 10.0, _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 2, 1), _
                                                           dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 2, 1))))

                '*** Negative moment @ top face of bottom section.

                DesignForceBtm(11, 0) = -MyStdFun.Interpolate(Xc, _
                                                    (Int(Xc * 10.0)) / 10.0, _
                                                    Ceiling(Xc * 10.0) / 10.0, _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Int(Xc * 10.0), 0, 1), _
                                                    dblSecForcesStr2c(iNoOfCells + 1, Ceiling(Xc * 10.0), 0, 1))
                ' This is the last Str2 row for the bottom section. The minimum-eccentricity loop
                ' below then runs over the same rows as for the top.
                DesignForceBtm(11, 1) = DesignForceBtm(10, 1)
            End If

            '*** Adjust force effects for haunching, use straight line.

            For i = 0 To iNumPts
                ' Uses the same minimum and the same dblMinEccentricity as the top section.
                DesignForceBtm(i, 1) = Max(DesignForceBtm(i, 1), _
                                       DesignForceBtm(i, 0) * dblMinEccentricity)
            Next

            '*** Generate column strengths for the top and bottom sections.

            Try

                '*********************
                '*** Get section design for wall @ top.
                '*********************

                TopColumnDesign = GetColumnDesign(MyResistFactors, _
                                                  MyMaterials, _
                                                  MyCulvOptions, _
                                                  TopColumnProps, _
                                                  DesignForce, _
                                                  iNumPts)
                ' The header is written before the result is checked. A failed attempt therefore
                ' leaves its header and the "Increase wall thickness" message in the report, ahead
                ' of the next attempt's output.
                OutputSt = OutputSt & "--> Column design at top of wall" & vbNewLine
                OutputSt = OutputSt & "Critical section is at " & wl_critpt.ToString("0.000") & " point." & vbNewLine & vbNewLine
                ' A section that GetColumnDesign flags as too small is treated like any other
                ' failure. Throwing ex sends control to the Catch, which thickens the wall.
                If (TopColumnDesign.bIsLargerSecReqd = True) Then
                    OutputSt = OutputSt & "Wall thickness cannot support applied loads.  Increase wall thickness." & vbNewLine & vbNewLine
                    ' The bottom design is not run on an attempt where the top design fails.
                    Throw ex
                Else
                    OutputSt = OutputSt & TopColumnDesign.strReport
                End If

                '*********************
                '*** Get section design for wall @ bottom.
                '*********************

                BtmColumnDesign = GetColumnDesign(MyResistFactors, _
                                                  MyMaterials, _
                                                  MyCulvOptions, _
                                                  BtmColumnProps, _
                                                  DesignForceBtm, _
                                                  iNumPts)
                OutputSt = OutputSt & "--> Column design at bottom of wall" & vbNewLine
                OutputSt = OutputSt & "Critical section is at " & wr_critpt.ToString("0.000") & " point." & vbNewLine & vbNewLine
                If (BtmColumnDesign.bIsLargerSecReqd = True) Then
                    OutputSt = OutputSt & "Wall thickness cannot support applied loads.  Increase wall thickness." & vbNewLine & vbNewLine
                    Throw ex
                Else
                    OutputSt = OutputSt & BtmColumnDesign.strReport
                End If

                '*** Select the governing area of steel from the top and bottom designs.

                OutputSt = OutputSt & "--> Select controlling reinforcing from top and bottom designs." & vbNewLine
                ' Only the one-face area is carried forward. Both column designs use the same 0.5
                ' split. When the two areas are equal, the bottom design is reported as
                ' controlling.
                If (TopColumnDesign.dblReqdAsTens > BtmColumnDesign.dblReqdAsTens) Then
                    dblReqdAsTens = TopColumnDesign.dblReqdAsTens
                    OutputSt = OutputSt & "Top design controls.  Required reinforcing area on one face is " & dblReqdAsTens.ToString("0.000") & " in^2" & vbNewLine & vbNewLine
                Else
                    dblReqdAsTens = BtmColumnDesign.dblReqdAsTens
                    OutputSt = OutputSt & "Bottom design controls.  Required reinforcing area on one face is " & dblReqdAsTens.ToString("0.000") & " in^2" & vbNewLine & vbNewLine
                End If

                '*** Check shrinkage & temperature requirements

                OutputSt = OutputSt & "--> Check shrinkage and temperature reinforcing requirements per AASHTO LRFD" & vbNewLine & _
                                      "Art. 5.10.6." & vbNewLine
                ' The minimum depends on the current trial thickness and on dblCellHeight. It is
                ' recomputed here for the message, the comparison and the assignment, all with the
                ' same arguments.
                OutputSt = OutputSt & "Minimum area to satisfy shrinkage and temperature reinforcing requirements" & vbNewLine & _
                                      "is " & GetShrinkAndTempReinf(dblIntWallThick, _
                                                                    dblCellHeight, _
                                                                    MyMaterials).ToString("0.000") & _
                                      " in^2" & vbNewLine
                ' A column-design area equal to the minimum is accepted unchanged. Only a smaller
                ' area is raised to the minimum.
                If (dblReqdAsTens >= GetShrinkAndTempReinf(dblIntWallThick, _
                                                           dblCellHeight, _
                                                           MyMaterials)) Then
                    OutputSt = OutputSt & "Required reinforcing area from column design satisfies shrinkage and" & vbNewLine & _
                                          "temperature reinforcing requirements." & vbNewLine & vbNewLine
                Else
                    OutputSt = OutputSt & "Required reinforcing area from column design is less than area required" & vbNewLine & _
                                          "to satisfy shrinkage and temperature reinforcing requirements." & vbNewLine
                    OutputSt = OutputSt & "Set minimum reinforcing area on each face to " & GetShrinkAndTempReinf(dblIntWallThick, _
                                                                                                                   dblCellHeight, _
                                                                                                                   MyMaterials).ToString("0.000") & _
                                          " in^2" & vbNewLine & vbNewLine
                    ' From here on, dblReqdAsTens is the larger of the governing column area and
                    ' the shrinkage and temperature minimum.
                    dblReqdAsTens = GetShrinkAndTempReinf(dblIntWallThick, _
                                                          dblCellHeight, _
                                                          MyMaterials)
                End If

                '*** Check crack control requirements: AASHTO LRFD Art. 5.6.7

                OutputSt = OutputSt & "--> Check crack control requirements per AASHTO LRFD Art. 5.6.7" & vbNewLine

                '*** Check if the crack control criteria is violated.

                bIsCrackSpaceOK = False
                ' The test computes the service stress as force over area minus moment over
                ' section modulus. Example with t = 10 and a compressive strength of 4: force 12
                ' and moment 100 give 0.1 - 0.5 = -0.4, which is below -0.384. The row then
                ' triggers crack control and the loop stops at that first triggering row.
                For ctr = 0 To 5
                    If (ServiceForce(ctr, 0) / dblSectArea - ServiceForce(ctr, 1) / dblSectModulus < -0.8 * dblModOfRupture) Then
                        bIsCrackSpaceOK = True
                        Exit For
                    End If
                Next

                ' When no row triggers, the bar search below checks only area and maximum spacing.
                If (bIsCrackSpaceOK = False) Then
                    OutputSt = OutputSt & _
                        "Maximum tensile stress on concrete due to service loads is less than 80% of" & vbNewLine & _
                        "modulus of rupture.  Crack control provisions are not applicable." & vbNewLine & vbNewLine
                End If

                '*** Find max force effects

                If (bIsCrackSpaceOK = True) Then
                    ' The largest service moment from all six rows becomes the stress argument for
                    ' GetCrackControlSpacing. All the column 1 values are magnitudes.
                    dblMaxStress = ServiceForce(0, 1)
                    For i = 1 To 5
                        If (ServiceForce(i, 1) > dblMaxStress) Then
                            dblMaxStress = ServiceForce(i, 1)
                        End If
                    Next
                End If

                If (bIsCrackSpaceOK = True) Then
                    ' The smallest signed service force from the same six rows is passed as
                    ' dblMinW.
                    dblMinW = ServiceForce(0, 0)
                    For i = 1 To 5
                        If (ServiceForce(i, 0) < dblMinW) Then
                            dblMinW = ServiceForce(i, 0)
                        End If
                    Next
                End If

                '****************************
                '*** Use next higher size and spacing combo to 
                '*** determine if an acceptable spacing is available.
                '*** Maximum spacing is 12 in. for walls thicker than 18 in., otherwise 18 in.
                '****************************

                intCritSpacingNo = 0
                ' Resetting the index and spacing on every attempt makes the search start again
                ' from the first table entry with the new thickness, instead of continuing from
                ' the previous attempt's entry.
                BarData.dblSpacing = 1.0#
                dblReqdSpacing = 0.0#
                ' The limit is re-evaluated on every attempt, so it tightens from 18 to 12 once
                ' the trial thickness passes 18.0, for example at 18.5 in.
                If (dblIntWallThick > 18.0#) Then
                    dblMaxSpacing = 12.0#
                Else
                    dblMaxSpacing = 18.0#
                End If

                ' The loop repeats until the per-face spacing (2 * table spacing) is within the
                ' required crack spacing and fs is within dblReinfStressLimit. On every
                ' thickness attempt dblReqdSpacing starts at 0, so with the 1.0 spacing set above
                ' the condition holds and the body runs at least once.
                If (bIsCrackSpaceOK = True) Then

                    '*********************************
                    '*** Check crack control requirements
                    '*********************************

                    Do While ((2.0# * BarData.dblSpacing > dblReqdSpacing) Or (MyCrackControl.dblWorkingStress_fs > dblReinfStressLimit))
                        ' The inner search moves to the first entry whose area is at least twice
                        ' the one-face requirement and whose table spacing is at most half of
                        ' dblMaxSpacing. Example: 0.3 per face and an 18 in limit need an area of
                        ' at least 0.6 and a spacing of at most 9.0.
                        Do While (((SpaceTbl1.dblArea(intCritSpacingNo) < 2.0# * dblReqdAsTens) Or (SpaceTbl1.dblSpacing(intCritSpacingNo) > dblMaxSpacing / 2.0#)) And intCritSpacingNo <> UBound(SpaceTbl1.dblArea))
                            intCritSpacingNo = intCritSpacingNo + 1
                        Loop
                        ' Reaching the last index counts as running out of entries. The report
                        ' asks for a thicker member and the Catch adds 0.5 in.
                        If (intCritSpacingNo = UBound(SpaceTbl1.dblArea)) Then
                            OutputSt = OutputSt & "Required reinforcing exceeds practical limit for size and spacing.  Member" & vbNewLine
                            OutputSt = OutputSt & "thickness will need to be increased." & vbNewLine & vbNewLine
                            Throw ex
                        End If
                        ' dblAs is the table's area for the combined staggered layout, not the
                        ' per-face amount. That is the value the crack-control calculation
                        ' receives.
                        dblAs = SpaceTbl1.dblArea(intCritSpacingNo)
                        BarData.iBarSize = SpaceTbl1.iSize(intCritSpacingNo)
                        BarData.dblSpacing = SpaceTbl1.dblSpacing(intCritSpacingNo)
                        ' The printed per-face area is BarArea times 12 over the spacing, halved.
                        ' Example: if BarArea returns 0.31 for the size and the spacing is 6.0,
                        ' the result is 0.31 * 12 / 6 / 2 = 0.310.
                        OutputSt = OutputSt & "For #" & BarData.iBarSize & " @ " & BarData.dblSpacing.ToString("0.0") & " in. staggered spacing, As Prov'd = " & _
                                              (BarArea(BarData.iBarSize) * 12.0# / BarData.dblSpacing / 2.0#).ToString("0.000") & " in.^2" & vbNewLine & vbNewLine

                        ' The crack-control calculation uses the 12 in strip width, the current
                        ' trial thickness, the typical cover, the exposure factor, and the service
                        ' extremes found above. Its required spacing and working stress fs drive
                        ' the loop condition.
                        MyCrackControl = GetCrackControlSpacing(MyMaterials, _
                                                                12.0#, _
                                                                dblIntWallThick, _
                                                                dblAs, _
                                                                BarData.iBarSize, _
                                                                dblEdgeClTypical, _
                                                                drExposureFactor, _
                                                                dblMaxStress, _
                                                                dblMinW)
                        ' Each call replaces dblReqdSpacing, so the outer loop condition always
                        ' compares against the spacing computed for the current entry.
                        dblReqdSpacing = MyCrackControl.dblReqdSpacing
                        OutputSt = OutputSt & MyCrackControl.strReport
                        ' Spacing is checked before stress. The stress branch runs only when the
                        ' spacing already satisfies the required crack spacing, and each branch
                        ' moves the search to a different entry.
                        If (2.0# * BarData.dblSpacing > dblReqdSpacing) Then
                            OutputSt = OutputSt & _
                                       "Spacing exceeds maximum.  Check next least-weight reinforcing size and spacing." & vbNewLine & vbNewLine
                            ' Because 2 * (dblAs / 2 + 0.01) always exceeds the current entry's area,
                            ' the search must move past this entry to a heavier one.
                            dblReqdAsTens = dblAs / 2.0# + 0.01
                        ElseIf (MyCrackControl.dblWorkingStress_fs > dblReinfStressLimit) Then
                            OutputSt = OutputSt & "fss exceeds service level stress limit (" & dblReinfStressLimit.ToString("0.0") & " ksi)." & vbNewLine
                            OutputSt = OutputSt & "Check next least-weight reinforcing size and spacing." & vbNewLine & vbNewLine
                            ' Stepping the index by one skips the entry that failed only on
                            ' stress. The inner search then continues from the next entry, which
                            ' must still meet the area and maximum-spacing conditions.
                            intCritSpacingNo = intCritSpacingNo + 1
                        End If
                    Loop
                    ' This point is reached only after an entry passes both the spacing and the
                    ' stress conditions of the loop.
                    OutputSt = OutputSt & "Spacing satisfies crack control requirements." & vbNewLine
                    ' The stress line is reported only when the limit option is on. Without it the
                    ' limit is the full yield strength, and the line is not printed.
                    If (MyCulvOptions.bIsReinfStressLimited = True) Then
                        OutputSt = OutputSt & "fss satisfies service level stress limit (" & dblReinfStressLimit.ToString("0.0") & " ksi)." & vbNewLine
                    End If
                    OutputSt = OutputSt & vbNewLine
                Else

                    '****************************************************************
                    '*** Crack control provisions are not applicable.
                    '*** 1.) See if a valid spacing is present that meets minimum 
                    '***     reinforcing area criteria.
                    '*** 2.) Check for maximum spacing.
                    '*****************************************************************

                    Do While (((SpaceTbl1.dblArea(intCritSpacingNo) < 2.0# * dblReqdAsTens) Or (SpaceTbl1.dblSpacing(intCritSpacingNo) > dblMaxSpacing / 2.0#)) And intCritSpacingNo <= UBound(SpaceTbl1.dblArea))
                        ' With no crack control, the search stops at the first entry meeting the
                        ' area and maximum-spacing conditions, and there is no further check on
                        ' that entry. If no entry qualifies, control ends up in the Catch and the
                        ' wall is thickened.
                        intCritSpacingNo = intCritSpacingNo + 1
                    Loop
                    If (intCritSpacingNo > UBound(SpaceTbl1.dblArea)) Then
                        OutputSt = OutputSt & "Required reinforcing exceeds practical limit for size and spacing.  Member" & vbNewLine
                        OutputSt = OutputSt & "thickness will need to be increased." & vbNewLine & vbNewLine
                        Throw ex
                    End If
                    ' The values chosen here are what the final "Use #" line and the returned
                    ' BarData report when the thickness did not change.
                    dblAs = SpaceTbl1.dblArea(intCritSpacingNo)
                    BarData.iBarSize = SpaceTbl1.iSize(intCritSpacingNo)
                    BarData.dblSpacing = SpaceTbl1.dblSpacing(intCritSpacingNo)
                    OutputSt = OutputSt & "For #" & BarData.iBarSize & " @ " & BarData.dblSpacing.ToString("0.0") & " in. staggered spacing, As Prov'd = " & _
                                          (BarArea(BarData.iBarSize) * 12.0# / BarData.dblSpacing / 2.0#).ToString("0.000") & " in.^2" & vbNewLine & vbNewLine

                End If
                ' Reaching this line means both column designs, the minimum-area check and the bar
                ' search all succeeded at the current thickness, so the outer loop ends.
                bIsWallThickInadequate = False

            Catch ex

                ' Any exception in the Try block ends up here, whether it was thrown as ex or
                ' raised inside a called routine. All of them are handled the same way: by a 0.5
                ' in increase.
                bIsWallThickInadequate = True

                '*** Increase interior wall thickness and start over.

                dblIntWallThick = dblIntWallThick + 0.5
                ' Updating both section heights is what lets the next GetColumnDesign call see the
                ' new thickness. The force arrays are refilled from the same analysis results.
                TopColumnProps.dblSecHeight = dblIntWallThick
                BtmColumnProps.dblSecHeight = dblIntWallThick
                dblMinEccentricity = Max(0.6 + 0.03 * dblIntWallThick, 1.0#)
                dblSectArea = dblIntWallThick * 12.0#
                dblSectModulus = 2.0# * dblIntWallThick ^ 2.0#
                ' Example of the message: 10.00 becomes 10.50, printed with two decimals.
                OutputSt = OutputSt & "--> Increase exterior wall by 0.5 in. to " & _
                           dblIntWallThick.ToString("0.00") & " in." & vbNewLine
                ' Equality with the maximum still allows another attempt. Example with a maximum
                ' of 24: a failure at 23.5 tries 24.0, but a failure at 24.0 gives 24.5 and the
                ' loop ends.
                If (dblIntWallThick <= MyGeometry.dblMaxMembThick) Then
                    OutputSt = OutputSt & "Check to see if design requirements can be satisfied with new wall thickness." & vbNewLine & vbNewLine
                Else
                    ' Leaving the loop here keeps the over-limit thickness. No final bar line is
                    ' added to the report afterward.
                    Exit Do
                End If
            End Try
        Loop

        ' Past the maximum thickness, the report ends with the last Catch message and nothing more
        ' is added.
        If (dblIntWallThick <= MyGeometry.dblMaxMembThick) Then

            '*** Update wall thickness and reinforcing spacing.

            If (dblIntWallThick > MyGeometry.dblIntWallThick) Then
                ' Once the wall has been thickened, the forces used came from an analysis of the
                ' original thickness. The report therefore asks for a reanalysis instead of naming
                ' a bar.
                OutputSt = OutputSt & "--> Reanalyze culvert with new interior wall thickness." & vbNewLine & vbNewLine
            Else
                ' The bar line appears only when the input thickness passed unchanged. The spacing
                ' here is printed without a format string.
                OutputSt = OutputSt & "<< Use #" & BarData.iBarSize & " @ " & _
                                      BarData.dblSpacing & " in. staggered spacing >>" & vbNewLine & vbNewLine
            End If
        End If

        '*** Return interface variables

        Dim MyIntWallDesign As New cls_IntWallDesign
        ' Comparing the returned thickness with MyGeometry.dblIntWallThick and with
        ' dblMaxMembThick tells the caller whether the wall grew or went past the maximum.
        MyIntWallDesign.dblReqdIntWallThick = dblIntWallThick
        MyIntWallDesign.aBar = BarData
        ' The report holds the text of every attempt in order, including failed ones and their
        ' thickness increases.
        MyIntWallDesign.strReport = OutputSt
        Return MyIntWallDesign
    End Function

End Module
