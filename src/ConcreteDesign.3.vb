' Designs the transverse reinforcing of a one-, two- or three-cell culvert floor and returns the
' bar layouts, the flexural designs, the final floor thickness and a text report. Moments are read
' from the strength and service section-force arrays at critical points from StdFun.FindCritPt.
' They go to GetFlexReinf, and for the second span of three cells to GetFlexReinfForTriples. While
' any design reports the section too thin, the floor is thickened by 0.5 in. and redesigned. Bar
' cutoff and embedment lengths are sized with GetMomentCapacity, GetLongitReinfCheck and
' GetDevelopmentLength only when the starting thickness passed.
Imports System.Math

Partial Module ConcreteDesign

	''' <summary>
	''' MyCulvOptions goes to FindCritPt and every flexural design, and MyVehicleList is used only
	''' by GetLongitReinfCheck. The function returns even when the thickness search went past
	''' MyGeometry.dblMaxMembThick, so callers must compare dblReqdFloorThick with that limit
	''' themselves.
	''' </summary>
	Public Function GetFloorDesign(ByVal MyGeometry As cls_Geometry, ByVal MyMaterials As cls_Materials, ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyLoadFactors As cls_LoadFactors, ByVal MyStructAnalysis As cls_StructAnalysis, ByVal MySectionForces As cls_SectionForces, ByVal MyResistFactors As cls_ResistFactors, ByVal MyVehicleList As Collection, ByVal MyCulvOptions As cls_CulvOptions) As cls_FloorDesign

		'===========================================================================
		'Purpose:   Computes required reinforcing for the floor

		'Inputs:    MyGeometry - a cls_Geometry object
		'           MyMaterials - a cls_Materials object
		'           MyConcreteCover - a cls_ConcreteCover object
		'           MyLoadFactors - a cls_LoadFactors object
		'           MyStructAnalysis - a cls_StructAnalysis object
		'           MySectionForces - a cls_SectionForces object
		'           MyResistFactors - a cls_ResistFactors object

		'Outputs:   GetFloorDesign - FUNCTION RETURNS a cls_FloorDesign object

		'Dependencies: GetFlexReinf
		'              GetMomentCapacity
		'              GetDevelopmentLength
		'===========================================================================

		Dim iNoOfCells As Integer
		' These are read once from the inputs. Only dblFloorThick changes afterwards, growing in
		' the Catch block, while MyGeometry.dblFloorThick keeps the starting value that later
		' comparisons test against.
		Dim dblCellSpan, dblTroughHeight, dblTroughLength, dblTroughTaperLength, dblFloorThick As Double
		Dim dblMudMatThick, dblExtWallThick, dblIntWallThick, dblFloorExtension As Double
		Dim dblExtWallCl, dblIntWallCl As Double
		Dim dblEdgeClBottomOfFloor, dblEdgeClTopOfFloor, dblEndClTransvBar As Double
		Dim dblMembLength() As Double
		' In the four-index force arrays, the first index is a member number and the second is a
		' station along it in tenths (0 to 10). The floor member is 2 × cells + 1: 3 for one cell,
		' 5 for two, 7 for three. Member 8 is the second floor span when there are three cells.
		Dim dblSecForcesStr(,,,) As Double
		Dim dblSecForcesSer1(,,,) As Double
		Dim MyStdFun As New StdFun
		Dim dblMinCl As Double
		' MyFlexReinf holds the top design for span 1 and MyFlexReinf2 the top design for span 2
		' (three cells only). MyFlexReinf3 holds the bottom design at the exterior wall and
		' MyFlexReinf4 the bottom design under the interior wall (two or three cells). Any not
		' designed for a given cell count stay as these new objects and still go into the result.
		Dim MyFlexReinf As New cls_FlexReinf
		Dim MyFlexReinf2 As New cls_FlexReinf
		Dim MyFlexReinf3 As New cls_FlexReinf
		Dim MyFlexReinf4 As New cls_FlexReinf
		Dim MyShearCapacity As New cls_ShearCapacity
		Dim MyShearCapacity2 As New cls_ShearCapacity
		Dim MyShearCapacity3 As New cls_ShearCapacity
		Dim MyReinfTable As New cls_ReinfTable
		' m1Bar, m2Bar and m3Bar take their effective depth from the top cover and mud mat, and
		' m6Bar and m7Bar from the bottom cover. Only m1Bar is filled for every cell count, and
		' the others only when the starting thickness held.
		Dim m1Bar As New str_ReinfData
		Dim m2Bar As New str_ReinfData
		Dim m3Bar As New str_ReinfData
		Dim m6Bar As New str_ReinfData
		Dim m7Bar As New str_ReinfData
		' Thrown only to signal an inadequate section. The Catch below reuses this variable and
		' catches any exception, so a failure raised inside a called routine also triggers a
		' thickness increase.
		Dim exc As New System.Exception
		Dim dblLeftCritPt, dblRightCritPt As Double
		Dim dblCritPtExtWall As Double
		Dim dblCritPtIntWallLt, dblCritPtIntWallRt As Double
		Dim dblMDesign, dblMSer, dblM1Design, dblM1Ser, dblM2Design, dblM2Ser, dblM3Design, dblM3Ser, dblM4Design, dblM4Ser As Double
		Dim dblMDesign1, dblMDesign2, dblMSer1, dblMSer2 As Double
		Dim dblShearDesign, dblShearDesign1, dblShearDesign2 As Double
		Dim dblAxialDesign As Double
		Dim dbl_de_Bottom, dbl_de_Top As Double
		Dim i As Integer
		Dim dblLength As Double
		' Set True only after a full pass through the cell-specific designs completes without an
		' exception.
		Dim blnOK As Boolean = False
		Dim fsqrtfpc As Double
		Dim dblVc As Double
		Dim dblPhiMn As Double
		Dim dbl_dv As Double
		Dim dblMinEmb As Double
		Dim dblDevelopFact As Double
		Dim iReinfGrade As Integer
		Dim dblReinfYieldStr As Double
		Dim dblReinforcingFactor As Double
		Dim strReport As String
		Dim dbl_M6_Design, dbl_M6_Ser As Double
		Dim dbl_M7_Design, dbl_M7_Ser As Double
		Dim dbl_M8_Design, dbl_M8_Ser As Double

		' Report text from every pass, including failed ones, accumulates here and is returned
		' unchanged.
		strReport = "********************************" & vbNewLine
		strReport = strReport & "*** Floor Reinforcing Design ***" & vbNewLine
		strReport = strReport & "********************************" & vbNewLine & vbNewLine

		'Unpack geometry, load, and resistance factors
		iNoOfCells = MyGeometry.iNoOfCells
		dblCellSpan = MyGeometry.dblCellSpan
		dblTroughHeight = MyGeometry.dblTroughHeight
		dblTroughLength = MyGeometry.dblTroughLength
		dblTroughTaperLength = MyGeometry.dblTroughTaperLength
		dblFloorThick = MyGeometry.dblFloorThick
		dblMudMatThick = MyGeometry.dblMudMatThick
		dblExtWallThick = MyGeometry.dblExtWallThick
		dblIntWallThick = MyGeometry.dblIntWallThick
		dblFloorExtension = MyGeometry.dblFloorExtension
		dblEdgeClBottomOfFloor = MyConcreteCover.dblEdgeClBottomOfFloor
		dblEdgeClTopOfFloor = MyConcreteCover.dblEdgeClTopOfFloor
		dblEndClTransvBar = MyConcreteCover.dblEndClTransvBar
		dblMembLength = MyStructAnalysis.dblMembLength
		dblSecForcesStr = MySectionForces.dblSecForcesStr
		dblSecForcesSer1 = MySectionForces.dblSecForcesSer1
		iReinfGrade = MyMaterials.iReinfGrade
		dblReinfYieldStr = MyMaterials.dblReinfYieldStr

		'Obtain reinforcing factor
		Select Case iReinfGrade
			' This factor enters only the torsion capacity dblVc. Any grade and yield-strength
			' pair not listed leaves it at 0, which makes dblVc zero.
			Case 615
				Select Case dblReinfYieldStr
					Case 60 : dblReinforcingFactor = 0.67
					Case 75 : dblReinforcingFactor = 0.75
					Case 80 : dblReinforcingFactor = 0.76
				End Select
			Case 706
				Select Case dblReinfYieldStr
					Case 60 : dblReinforcingFactor = 0.75
					Case 80 : dblReinforcingFactor = 0.80
				End Select
		End Select

		'Find required floor thickness (not including mudmat) assuming top and bottom
		'reinforcing is placed in one layer.
		While blnOK = False
			' Each pass redesigns every section from scratch at the current dblFloorThick, so
			' earlier passes leave no state except the report text.
			Try
				' A size-9 bar diameter sets the effective depths during the search, whatever size
				' the designs choose. m1Bar and the other bars recompute depth with their actual
				' size afterwards.
				dbl_de_Bottom = dblFloorThick - dblEdgeClBottomOfFloor - BarDiameter(9) / 2
				dbl_de_Top = dblFloorThick - dblMudMatThick - dblEdgeClTopOfFloor - BarDiameter(9) / 2
				' A cell count other than 1, 2 or 3 matches no case, so the pass succeeds at once
				' and no designs are made.
				Select Case iNoOfCells
					'================================================================================================
					Case 1
						'================================================================================================
						strReport = strReport & "*** Design of Bottom Transverse Reinforcing at Exterior Wall ***" & vbNewLine & vbNewLine
						'---------------------------------------------------------------------------------------------------------------------
						'Assign Required Values (strength) - Bottom At Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------

						'- Side face traffic moment, dblM1Design, at exterior wall edge of floor
						'---------------------------------------------------------------------------------------------------------------------
						' Bottom Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------
						'Determine critical section
						dblMinCl = dblFloorThick - dblMudMatThick
						If dblMinCl + dblTroughHeight > 1.5 * dblMinCl Then
							dblLeftCritPt = (0.5 * dblExtWallThick + dblTroughHeight - 0.5 * dblMinCl) / dblMembLength(3)
						Else
							dblLeftCritPt = 0.5 * dblExtWallThick / dblMembLength(3)
						End If
						dblLeftCritPt = 0
						' FindCritPt returns the section as a fraction of the member length, and
						' the same fraction times 10 picks the bracketing stations below.
						dblLeftCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblMinCl, 0, "Floor - Corner - Flexure")
						dblCritPtExtWall = dblLeftCritPt

						'Get controlling moments at covering floor patch point
						dblM1Design = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesStr(3, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesStr(3, Ceiling(dblLeftCritPt * 10), 2, 1)))
						' As for the strength moment above, the value between two stations is
						' interpolated and its sign dropped. For example, a critical point of 0.37
						' reads stations 3 and 4 and interpolates between 0.3 and 0.4.
						dblM1Ser = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesSer1(3, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesSer1(3, Ceiling(dblLeftCritPt * 10), 2, 1)))

						'Developed reinforcing in the wall
						dblMSer1 = -Min(dblSecForcesSer1(3, 5, 0, 1), 0)

						'Report
						strReport = strReport & "--> Critical section is at " & dblCritPtExtWall.ToString("0.000") & " point, Mu = " & dblM1Design.ToString("0.0") & " in-kip, Mser = " & dblM1Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						'Get required reinforcing for the section
						MyFlexReinf3 = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Striaght", dblM1Design, dblM1Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClBottomOfFloor - dblMudMatThick, dbl_de_Bottom, MyLoadFactors.dblExposureFactorFloor, False, False, 0)
						' The service moment passed to GetFlexReinf as dblMSer1 is the negated
						' negative part of member force index 0 at station 5. For example, −150
						' gives 150 and +40 gives 0. The design report is appended before the
						' thickness check, so a failing pass keeps its text.
						strReport = strReport & MyFlexReinf3.strReport
						' An inadequate thickness jumps to the Catch block, skipping the rest of
						' this case.
						If MyFlexReinf3.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

						'---------------------------------------------------------------------------------------------------------------------
						'Assign Required Values (strength) - Top at Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------

						'- Interior face traffic moment, dblM3Design
						'---------------------------------------------------------------------------------------------------------------------
						' Top of the Floor for Center Span
						'---------------------------------------------------------------------------------------------------------------------

						strReport = strReport & "*** Design of Top Transverse Reinforcing ***" & vbNewLine & vbNewLine
						'Get controlling moments at covering floor patch point
						dblM3Design = Abs(Min(dblSecForcesStr(3, 4, 2, 0), dblSecForcesStr(3, 5, 2, 0)))
						' The top design moment is the most negative strength moment at stations 4
						' and 5 of member 3, taken as a positive magnitude. The service moment is
						' found the same way.
						dblM3Ser = Abs(Min(dblSecForcesSer1(3, 4, 2, 0), dblSecForcesSer1(3, 5, 2, 0)))

						'Report
						strReport = strReport & "--> Mu = " & dblM3Design.ToString("0.0") & " in-kip, Mser = " & dblM3Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						'Get required reinforcing for the section
						MyFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Straight", dblM3Design, dblM3Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClTopOfFloor, dbl_de_Top, MyLoadFactors.dblExposureFactorFloor, True, True, dblCellSpan)
						' Unlike the bottom designs, the top design passes True, True and the cell
						' span to GetFlexReinf.
						strReport = strReport & MyFlexReinf.strReport
						If MyFlexReinf.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

						'================================================================================================
					Case 2

						'================================================================================================
						'---------------------------------------------------------------------------------------------------------------------
						'Assign Required Values (strength) - Bottom At Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------

						strReport = strReport & "*** Design of Bottom Transverse Reinforcing at Exterior Wall ***" & vbNewLine & vbNewLine
						'- Side face traffic moment, dblM1Design, at exterior wall edge of floor
						'---------------------------------------------------------------------------------------------------------------------
						' Bottom Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------
						'Determine critical section
						dblMinCl = dblFloorThick - dblMudMatThick
						' Two cells follow the one-cell steps on floor member 5 and add a bottom
						' design under the interior wall.
						If dblMinCl + dblTroughHeight > 1.5 * dblMinCl Then
							dblLeftCritPt = (0.5 * dblExtWallThick + dblTroughHeight - 0.5 * dblMinCl) / dblMembLength(5)
						Else
							dblLeftCritPt = 0.5 * dblExtWallThick / dblMembLength(5)
						End If
						dblLeftCritPt = 0
						dblLeftCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblMinCl, 0, "Floor - Corner - Flexure")
						dblCritPtExtWall = dblLeftCritPt

						'Get controlling moments at covering floor patch point
						dblM1Design = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesStr(5, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesStr(5, Ceiling(dblLeftCritPt * 10), 2, 1)))
						' Station reading and sign handling are the same as for one cell, on
						' member 5.
						dblM1Ser = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesSer1(5, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesSer1(5, Ceiling(dblLeftCritPt * 10), 2, 1)))

						'Developed reinforcing in the wall
						dblMSer1 = -Min(dblSecForcesSer1(5, 5, 0, 1), 0)

						'Report
						strReport = strReport & "--> Critical section is at " & dblCritPtExtWall.ToString("0.000") & " point, Mu = " & dblM1Design.ToString("0.0") & " in-kip, Mser = " & dblM1Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						'Get required reinforcing for the section
						MyFlexReinf3 = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Straight", dblM1Design, dblM1Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClBottomOfFloor - dblMudMatThick, dbl_de_Bottom, MyLoadFactors.dblExposureFactorFloor, False, False, 0)
						' The bottom cover passed here is reduced by the mud-mat thickness, as in
						' the other bottom designs.
						strReport = strReport & MyFlexReinf3.strReport
						If MyFlexReinf3.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

						'---------------------------------------------------------------------------------------------------------------------
						'Assign Required Values (strength) - Top at Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------

						'- Interior face traffic moment, dblM3Design
						'---------------------------------------------------------------------------------------------------------------------
						' Top of the Floor for Center Span
						'---------------------------------------------------------------------------------------------------------------------

						strReport = strReport & "*** Design of Top Transverse Reinforcing ***" & vbNewLine & vbNewLine
						'Get controlling moments at covering floor patch point
						dblM3Design = Abs(Min(dblSecForcesStr(5, 4, 2, 0), Min(dblSecForcesStr(5, 5, 2, 0), dblSecForcesStr(5, 6, 2, 0))))
						' With two cells, the most negative moment over stations 4, 5 and 6
						' governs. For example, values of −80, −120 and −95 give 120.
						dblM3Ser = Abs(Min(dblSecForcesSer1(5, 4, 2, 0), Min(dblSecForcesSer1(5, 5, 2, 0), dblSecForcesSer1(5, 6, 2, 0))))

						'Report
						strReport = strReport & "--> Mu = " & dblM3Design.ToString("0.0") & " in-kip, Mser = " & dblM3Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						'Get required reinforcing for the section
						MyFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedA", dblM3Design, dblM3Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClTopOfFloor, dbl_de_Top, MyLoadFactors.dblExposureFactorFloor, True, True, dblCellSpan)
						' The "MixedA" design spacing is later doubled for m1Bar and m2Bar, so
						' each bar size sits at every second position.
						strReport = strReport & MyFlexReinf.strReport
						If MyFlexReinf.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

						'================================================================================================
						'Bottom at Interior Wall
						'================================================================================================
						'---------------------------------------------------------------------------------------------------------------------
						'Assign Required Values (strength) - Bottom at Interior Wall
						'---------------------------------------------------------------------------------------------------------------------

						strReport = strReport & "*** Design of Bottom Transverse Reinforcing Under Interior Wall ***" & vbNewLine & vbNewLine

						'---------------------------------------------------------------------------------------------------------------------
						' Bottom of the Floor at Interior Wall
						'---------------------------------------------------------------------------------------------------------------------

						If dblMinCl + dblTroughHeight > 1.5 * dblMinCl Then
							dblLeftCritPt = (dblMembLength(5) - 0.5 * dblIntWallThick - dblTroughHeight + 0.5 * dblMinCl) / dblMembLength(5)
						Else
							dblLeftCritPt = (dblMembLength(5) - 0.5 * dblIntWallThick) / dblMembLength(5)
						End If
						dblLeftCritPt = 0
						' The interior-wall section comes from FindCritPt with its own label and
						' is read from member 5 exactly like the exterior one.
						dblLeftCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblMinCl, 0, "Floor - Lt Int Wall - Flexure")
						dblCritPtIntWallLt = dblLeftCritPt

						'Get controlling moments at covering floor patch point
						dblM2Design = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesStr(5, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesStr(5, Ceiling(dblLeftCritPt * 10), 2, 1)))
						dblM2Ser = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesSer1(5, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesSer1(5, Ceiling(dblLeftCritPt * 10), 2, 1)))

						'Report 
						strReport = strReport & "--> Critical section is at " & dblCritPtIntWallLt.ToString("0.000") & " point, Mu = " & dblM2Design.ToString("0.0") & " in-kip, Mser = " & dblM2Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						' The interior-wall bottom design reuses dblMSer1 from the exterior wall
						' as its service input.
						MyFlexReinf4 = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedB", dblM2Design, dblM2Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClBottomOfFloor - dblMudMatThick, dbl_de_Bottom, MyLoadFactors.dblExposureFactorFloor, True, False, 0)
						strReport = strReport & MyFlexReinf4.strReport
						If MyFlexReinf4.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

						'================================================================================================
					Case 3

						'================================================================================================
						'---------------------------------------------------------------------------------------------------------------------
						'Assign Required Values (strength) - Bottom At Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------
						'- Side face traffic moment, dblM1Design, at exterior wall edge of floor
						'---------------------------------------------------------------------------------------------------------------------
						' Bottom Exterior Wall
						'---------------------------------------------------------------------------------------------------------------------

						strReport = strReport & "*** Design of Bottom Transverse Reinforcing at Exterior Wall ***" & vbNewLine & vbNewLine
						'Determine critical section
						dblMinCl = dblFloorThick - dblMudMatThick
						' With three cells, member 7 is the outer floor span and member 8 the
						' middle one.
						If dblMinCl + dblTroughHeight > 1.5 * dblMinCl Then
							dblLeftCritPt = (0.5 * dblExtWallThick + dblTroughHeight - 0.5 * dblMinCl) / dblMembLength(7)
						Else
							dblLeftCritPt = 0.5 * dblExtWallThick / dblMembLength(7)
						End If

						'Get controlling moments at covering floor patch point
						dblLeftCritPt = 0
						dblLeftCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblMinCl, 0, "Floor - Corner - Flexure")
						dblCritPtExtWall = dblLeftCritPt
						dblM1Design = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesStr(7, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesStr(7, Ceiling(dblLeftCritPt * 10), 2, 1)))
						dblM1Ser = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesSer1(7, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesSer1(7, Ceiling(dblLeftCritPt * 10), 2, 1)))

						'Developed reinforcing in the wall
						dblMSer1 = -Min(dblSecForcesSer1(7, 5, 0, 1), 0)
						' dblMSer2 is the same quantity as dblMSer1, taken from member 8, and goes
						' with the span-2 and interior-wall designs.
						dblMSer2 = -Min(dblSecForcesSer1(8, 5, 0, 1), 0)

						'Report
						strReport = strReport & "--> Critical section is at " & dblCritPtExtWall.ToString("0.000") & " point, Mu = " & dblM1Design.ToString("0.0") & " in-kip, Mser = " & dblM1Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						'Get required reinforcing for the section
						MyFlexReinf3 = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Straight", dblM1Design, dblM1Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClBottomOfFloor - dblMudMatThick, dbl_de_Bottom, MyLoadFactors.dblExposureFactorFloor, False, False, 0)
						strReport = strReport & MyFlexReinf3.strReport
						If MyFlexReinf3.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

						'---------------------------------------------------------------------------------------------------------------------
						'Assign Required Values (strength) - Top at Exterior Wall of Spans 1 and 2
						'---------------------------------------------------------------------------------------------------------------------
						'---------------------------------------------------------------------------------------------------------------------
						' Top of the Floor for Center Span
						'---------------------------------------------------------------------------------------------------------------------

						strReport = strReport & "*** Design of Top Transverse Reinforcing ***" & vbNewLine & vbNewLine
						strReport = strReport & "--> Spacing and size of full width transverse reinforcing will be based on least-" & vbNewLine & "weight design for span with larger Strength moment." & vbNewLine
						' The span-1 moment spans stations 4 to 6 of member 7, and the span-2
						' moment uses only stations 4 and 5 of member 8.
						dbl_M6_Design = Abs(Min(dblSecForcesStr(7, 4, 2, 0), Min(dblSecForcesStr(7, 5, 2, 0), dblSecForcesStr(7, 6, 2, 0))))
						dbl_M6_Ser = Abs(Min(dblSecForcesSer1(7, 4, 2, 0), Min(dblSecForcesSer1(7, 5, 2, 0), dblSecForcesSer1(7, 6, 2, 0))))
						dbl_M7_Design = Abs(Min(dblSecForcesStr(8, 4, 2, 0), dblSecForcesStr(8, 5, 2, 0)))
						dbl_M7_Ser = Abs(Min(dblSecForcesSer1(8, 4, 2, 0), dblSecForcesSer1(8, 5, 2, 0)))
						strReport = strReport & "Span 1 - Mu = " & dbl_M6_Design.ToString("0.0") & " in-kip, Span 2 - Mu = " & dbl_M7_Design.ToString("0.0") & " in-kip" & vbNewLine
						' On equal moments the Else branch runs, so span 2 controls a tie.
						If dbl_M6_Design > dbl_M7_Design Then
							strReport = strReport & "Span 1 Controls.  Proceed with Span 1 design." & vbNewLine & vbNewLine

							'Report Design Values
							strReport = strReport & "--> Mu = " & dbl_M6_Design.ToString("0.0") & " in-kip, Mser = " & dbl_M6_Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

							'Get required reinforcing for the top of the floor
							MyFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedA", dbl_M6_Design, dbl_M6_Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClTopOfFloor, dbl_de_Top, MyLoadFactors.dblExposureFactorFloor, True, True, dblCellSpan)
							strReport = strReport & MyFlexReinf.strReport
							strReport = strReport & "--> Thus, the full width transverse reinforcing will be a #" & MyFlexReinf.iSizeA & " @ " & (MyFlexReinf.dblSpacing * 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
							strReport = strReport & "--> Determine size of short transverse reinforcing in Span 2." & vbNewLine & vbNewLine
							' The other span gets GetFlexReinfForTriples with the controlling
							' design's spacing and size A, so both spans share the full-width bar.
							MyFlexReinf2 = GetFlexReinfForTriples(MyMaterials, MyResistFactors, MyCulvOptions, dbl_M7_Design, dbl_M7_Ser, dblMSer2, dblMinCl, 12, MyConcreteCover.dblEdgeClTopOfFloor, dbl_de_Top, MyLoadFactors.dblExposureFactorFloor, MyFlexReinf.dblSpacing, MyFlexReinf.iSizeA, dblCellSpan)
							strReport = strReport & MyFlexReinf2.strReport
						Else
							strReport = strReport & "Span 2 Controls.  Proceed with Span 2 Design." & vbNewLine & vbNewLine

							'Report Design Values
							strReport = strReport & "--> Mu = " & dbl_M7_Design.ToString("0.0") & " in-kip, Mser = " & dbl_M7_Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

							' The result goes into MyFlexReinf2, so MyFlexReinf still ends up
							' holding span 1 and MyFlexReinf2 span 2 whichever controls.
							MyFlexReinf2 = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedA", dbl_M7_Design, dbl_M7_Ser, dblMSer2, dblMinCl, 12, MyConcreteCover.dblEdgeClTopOfFloor, dbl_de_Top, MyLoadFactors.dblExposureFactorFloor, True, True, dblCellSpan)
							strReport = strReport & MyFlexReinf2.strReport

							strReport = strReport & "--> Thus, the full width transverse reinforcing will be a #" & MyFlexReinf2.iSizeA & " @ " & (MyFlexReinf2.dblSpacing * 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
							strReport = strReport & "--> Determine size of short transverse reinforcing in Span 1." & vbNewLine & vbNewLine
							MyFlexReinf = GetFlexReinfForTriples(MyMaterials, MyResistFactors, MyCulvOptions, dbl_M6_Design, dbl_M6_Ser, dblMSer1, dblMinCl, 12, MyConcreteCover.dblEdgeClTopOfFloor, dbl_de_Top, MyLoadFactors.dblExposureFactorFloor, MyFlexReinf2.dblSpacing, MyFlexReinf2.iSizeA, dblCellSpan)
							strReport = strReport & MyFlexReinf.strReport
						End If
						' Both span designs are checked after either branch, so a thin section
						' found by the Triples design also forces a thicker floor.
						If MyFlexReinf.bIsSectionThicknessAdequate = False Or MyFlexReinf2.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

						strReport = strReport & "*** Design of Bottom Transverse Reinforcing Under Interior Wall ***" & vbNewLine & vbNewLine
						If dblMinCl + dblTroughHeight > 1.5 * dblMinCl Then
							dblLeftCritPt = (dblMembLength(7) - 0.5 * dblIntWallThick - dblTroughHeight + 0.5 * dblMinCl) / dblMembLength(7)
						Else
							dblLeftCritPt = (dblMembLength(7) - 0.5 * dblIntWallThick) / dblMembLength(7)
						End If
						dblLeftCritPt = 0
						' The left section of the interior wall lies on member 7.
						dblLeftCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblMinCl, 0, "Floor - Lt Int Wall - Flexure")
						dblCritPtIntWallLt = dblLeftCritPt
						dblM2Design = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesStr(7, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesStr(7, Ceiling(dblLeftCritPt * 10), 2, 1)))
						dblM2Ser = Abs(MyStdFun.Interpolate(dblLeftCritPt, Floor(dblLeftCritPt * 10) / 10, Ceiling(dblLeftCritPt * 10) / 10, dblSecForcesSer1(7, Floor(dblLeftCritPt * 10), 2, 1), dblSecForcesSer1(7, Ceiling(dblLeftCritPt * 10), 2, 1)))

						strReport = strReport & "--> Critical section left of wall is at " & dblCritPtIntWallLt.ToString("0.000") & " point" & vbNewLine
						strReport = strReport & "Mu = " & dblM2Design.ToString("0.0") & " in-kip, Mser = " & dblM2Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						If dblMinCl + dblTroughHeight > 1.5 * dblMinCl Then
							dblRightCritPt = (0.5 * dblIntWallThick + dblTroughHeight - 0.5 * dblMinCl) / dblMembLength(8)
						Else
							dblRightCritPt = 0.5 * dblIntWallThick / dblMembLength(8)
						End If
						dblRightCritPt = 0
						' The right section of the interior wall is located separately on member 8
						' and read from its own stations.
						dblRightCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblMinCl, 0, "Floor - Rt Int Wall - Flexure")
						dblCritPtIntWallRt = dblRightCritPt
						dblM4Design = Abs(MyStdFun.Interpolate(dblRightCritPt, Floor(dblRightCritPt * 10) / 10, Ceiling(dblRightCritPt * 10) / 10, dblSecForcesStr(8, Floor(dblRightCritPt * 10), 2, 1), dblSecForcesStr(8, Ceiling(dblRightCritPt * 10), 2, 1)))
						dblM4Ser = Abs(MyStdFun.Interpolate(dblRightCritPt, Floor(dblRightCritPt * 10) / 10, Ceiling(dblRightCritPt * 10) / 10, dblSecForcesSer1(8, Floor(dblRightCritPt * 10), 2, 1), dblSecForcesSer1(8, Ceiling(dblRightCritPt * 10), 2, 1)))

						strReport = strReport & "--> Critical section right of wall is at " & dblCritPtIntWallRt.ToString("0.000") & " point" & vbNewLine
						strReport = strReport & "Mu = " & dblM4Design.ToString("0.0") & " in-kip, Mser = " & dblM4Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						'Find critical design forces
						dblM2Design = Max(dblM2Design, dblM4Design)
						' One bar design covers both sides of the wall, so the larger of the two
						' sides governs. For example, 410 left and 385 right gives 410.
						dblM2Ser = Max(dblM2Ser, dblM4Ser)
						strReport = strReport & "--> Controlling design moments are:" & vbNewLine
						strReport = strReport & "Mu = " & dblM2Design.ToString("0.0") & " in-kip, Mser = " & dblM2Ser.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine

						' The smaller of the two service inputs is passed, since the bars under
						' the interior wall serve both spans.
						MyFlexReinf4 = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedB", dblM2Design, dblM2Ser, Min(dblMSer1, dblMSer2), dblMinCl, 12, MyConcreteCover.dblEdgeClBottomOfFloor - dblMudMatThick, dbl_de_Bottom, MyLoadFactors.dblExposureFactorFloor, True, False, 0)
						strReport = strReport & MyFlexReinf4.strReport
						If MyFlexReinf4.bIsSectionThicknessAdequate = False Then
							Throw exc
						End If

				End Select
				' Reached only when no design in the case threw.
				blnOK = True
			Catch exc
				' Thickness grows by 0.5 in. per failed pass. Starting at 12 in. with a maximum of
				' 13 in., failures try 12.5 and 13, and a third failure sets 13.5 and leaves the
				' loop.
				blnOK = False
				dblFloorThick = dblFloorThick + 0.5
				strReport = strReport & "--> Increase floor thickness by 0.5 in. to " & dblFloorThick.ToString("0.00") & " in." & vbNewLine
				' On exit past the maximum, the designs and dblFloorThick from the last failing
				' pass are what the rest of the function uses.
				If dblFloorThick <= MyGeometry.dblMaxMembThick Then
					strReport = strReport & "Check to see if design requirements can be satisfied with new floor thickness." & vbNewLine & vbNewLine
				Else
					Exit While
				End If
			End Try
		End While

		'Flare bars and bundled bars are towards the end
		If iNoOfCells = 1 Then
			'Floor transverse reinforcing - exterior wall
			m1Bar.iBarSize = MyFlexReinf.iSizeA
			' The full length runs across the cell plus both walls and floor extensions, less the
			' end cover, and is rounded down. For example, span 120, wall 12, extension 6 and
			' cover 3 gives 120 + 2 × 15 = 150 in.
			m1Bar.iFullLength = CInt(Floor(dblCellSpan + (dblExtWallThick + dblFloorExtension - dblEndClTransvBar) * 2))
			m1Bar.dblSpacing = MyFlexReinf.dblSpacing
		ElseIf iNoOfCells = 2 Then
			'Floor transverse reinforcing - exterior wall
			m1Bar.iBarSize = MyFlexReinf.iSizeA
			' Full-width bars use every second design position, as the three-cell report also
			' states.
			m1Bar.dblSpacing = MyFlexReinf.dblSpacing * 2
			' For example, two spans of 120, an interior wall of 12, exterior walls of 12,
			' extensions of 6 and end cover of 3 give 240 + 12 + 30 = 282 in.
			m1Bar.iFullLength = CInt(Floor(dblCellSpan * 2 + dblIntWallThick + (dblExtWallThick + dblFloorExtension - dblEndClTransvBar) * 2))
		ElseIf iNoOfCells = 3 Then

			'Floor transverse reinforcing - exterior wall
			m1Bar.iBarSize = MyFlexReinf.iSizeA
			m1Bar.dblSpacing = MyFlexReinf.dblSpacing * 2
			m1Bar.iFullLength = CInt(Floor(dblCellSpan * 3 + dblIntWallThick * 2 + (dblExtWallThick + dblFloorExtension - dblEndClTransvBar) * 2))
		End If
		m1Bar.dblDiameter = BarDiameter(m1Bar.iBarSize)
		' The area is per 12-inch strip. A bar of 0.44 sq in. at 8 in. gives 0.44 × 12 / 8 = 0.66
		' sq in. per foot.
		m1Bar.dblAsProv = BarArea(m1Bar.iBarSize) * 12 / m1Bar.dblSpacing
		' The depth is recomputed with the bar actually chosen, replacing the size-9 assumption
		' used during the search.
		m1Bar.dbl_de = dblFloorThick - dblMudMatThick - dblEdgeClTopOfFloor - BarDiameter(m1Bar.iBarSize) / 2

		' This prints only when the floor grew and stayed within the maximum.
		If dblFloorThick > MyGeometry.dblFloorThick And dblFloorThick <= MyGeometry.dblMaxMembThick Then
			strReport = strReport & "--> Reanalyze culvert with new floor thickness after wall design is" & vbNewLine & "completed." & vbNewLine & vbNewLine
		End If

		' The starting thickness is kept only when the first pass succeeded. Otherwise m2Bar,
		' m3Bar, m6Bar and m7Bar return as default records.
		If dblFloorThick = MyGeometry.dblFloorThick Then
			Select Case iNoOfCells
				Case 2, 3
					'Floor transverse reinforcing - interior wall
					m2Bar.iBarSize = MyFlexReinf.iSizeB
					' The short top bars use size B from the span-1 design at twice its spacing,
					' alternating with m1Bar.
					m2Bar.dblSpacing = MyFlexReinf.dblSpacing * 2
					m2Bar.dblAsProv = BarArea(m2Bar.iBarSize) * 12 / m2Bar.dblSpacing
					m2Bar.dbl_de = dblFloorThick - dblMudMatThick - dblEdgeClTopOfFloor - BarDiameter(m2Bar.iBarSize) / 2

					'----- Moment capacity of full width strips---------
					'Mn = Asprov * fy * (de - 0.5* a)
					'Phi = 0.9

					'First locate applicable design moment based on moments at pt. 5 = strength section
					dblPhiMn = GetMomentCapacity(m1Bar.dblAsProv, m1Bar.dbl_de, 12, MyResistFactors, MyMaterials)

					'Using ACI for torsion , lbs/in
					fsqrtfpc = 0.24 * Math.Sqrt(MyMaterials.dblConcCompStr)
					' dblVc depends on the floor thickness squared and is capped below as a limit
					' on 4/3 of the moment demand.
					dblVc = 1.6 * dblReinforcingFactor * (1 / 6) * 12 * dblMinCl ^ 2 * fsqrtfpc
					i = 0
					'For torsion, use 4/3 Vu
					Do Until Math.Max(-dblSecForcesStr(iNoOfCells * 2 + 1, i, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(iNoOfCells * 2 + 1, i, 2, 0), dblVc)) > dblPhiMn Or i = 5
						i = i + 1
					Loop
					If i = 0 Then
						dblLeftCritPt = 0
					Else
						' The capacity is inverse-interpolated between the demands at stations i−1
						' and i to find a station, which is divided by 10 to give a member
						' fraction. Stopping at i = 0 means the demand already exceeds capacity at
						' the left end.
						dblLeftCritPt = MyStdFun.Interpolate(dblPhiMn, Math.Max(-dblSecForcesStr(iNoOfCells * 2 + 1, i - 1, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(iNoOfCells * 2 + 1, i - 1, 2, 0), dblVc)), Math.Max(-dblSecForcesStr(iNoOfCells * 2 + 1, i, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(iNoOfCells * 2 + 1, i, 2, 0), dblVc)), i - 1, i) / 10
					End If
					' dv is the largest of de − a/2, 0.9de and 0.72 × thickness, where a =
					' As·fy/(0.85·f'c·12). For example, de 10, As 0.66, fy 60, f'c 4 and thickness
					' 12 give a = 0.97 and dv = max(9.51, 9, 8.64) = 9.51. The longitudinal check
					' that follows can only move the left point further left.
					dbl_dv = Math.Max(m1Bar.dbl_de - m1Bar.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * m1Bar.dbl_de, 0.72 * dblMinCl))
					'Check for longitudinal reinforcing fatigue stress
					dblLeftCritPt = Math.Min(dblLeftCritPt, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblLeftCritPt, m1Bar.dblAsProv, dbl_dv, iNoOfCells * 2 + 1))

					'==============================================================================================

					'Find development length for longitudinal bars
					'---------------------------------------------------------------------------------------


					'Find the leftmost pt where Mu <= phiMn.
					i = 0
					' This mirrors the left scan from station 10 toward station 5, where i = 0
					' leaves the point at 1. The fatigue check after it can only move the right
					' point further right.
					Do Until Math.Max(-dblSecForcesStr(iNoOfCells * 2 + 1, 10 - i, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(iNoOfCells * 2 + 1, 10 - i, 2, 0), dblVc)) > dblPhiMn Or i = 5
						i = i + 1
					Loop
					If i = 0 Then
						dblRightCritPt = 1
					Else
						dblRightCritPt = MyStdFun.Interpolate(dblPhiMn, Math.Max(-dblSecForcesStr(iNoOfCells * 2 + 1, 10 - i + 1, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(iNoOfCells * 2 + 1, 10 - i + 1, 2, 0), dblVc)), Math.Max(-dblSecForcesStr(iNoOfCells * 2 + 1, 10 - i, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(iNoOfCells * 2 + 1, 10 - i, 2, 0), dblVc)), 10 - i + 1, 10 - i) / 10
					End If
					'Check for longitudinal reinforcing fatigue stress
					dblRightCritPt = Math.Max(dblRightCritPt, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblRightCritPt, m1Bar.dblAsProv, dbl_dv, iNoOfCells * 2 + 1))
					' The minimum embedment is the largest of de, 15 bar diameters and span/20.
					' For example, de 9.5, a 0.75 in. bar and span 120 give max(9.5, 11.25, 6) =
					' 11.25.
					dblMinEmb = Math.Max(Math.Max(m2Bar.dbl_de, 15 * BarDiameter(m2Bar.iBarSize)), dblCellSpan / 20)
					' The development factor follows whichever of stations 4, 5 and 6 has the most
					' negative moment: 0.4 for station 4, 0.6 for station 6, and 0.5 otherwise,
					' including ties.
					If dblSecForcesStr(iNoOfCells * 2 + 1, 4, 2, 0) < Math.Min(dblSecForcesStr(iNoOfCells * 2 + 1, 5, 2, 0), dblSecForcesStr(iNoOfCells * 2 + 1, 6, 2, 0)) Then
						dblDevelopFact = 0.4
					ElseIf dblSecForcesStr(iNoOfCells * 2 + 1, 6, 2, 0) < dblSecForcesStr(iNoOfCells * 2 + 1, 5, 2, 0) Then
						dblDevelopFact = 0.6
					Else
						dblDevelopFact = 0.5
					End If
					' The end dimension is measured from the right end of the member to where
					' m2Bar stops. For example, L = 132, right point 0.8, embedment 11.25, factor
					' 0.5 and development length 30 give 132 − max(116.85, 96) = 15.15, floored to
					' 15.
					m2Bar.iEndDim = Math.Max(0, Floor(dblMembLength(iNoOfCells * 2 + 1) - Math.Max(dblMembLength(iNoOfCells * 2 + 1) * dblRightCritPt + dblMinEmb, dblMembLength(iNoOfCells * 2 + 1) * dblDevelopFact + GetDevelopmentLength(m2Bar.iBarSize, m2Bar.dblSpacing / 2, dblFloorThick - dblEdgeClTopOfFloor - BarDiameter(m2Bar.iBarSize), dblEdgeClTopOfFloor + BarDiameter(m2Bar.iBarSize) / 2, MyMaterials))))
					' The length runs from the left stopping point to the end dimension. It is
					' capped by the reach from the end cover at the exterior wall to the middle of
					' the interior wall.
					m2Bar.iFullLength = Math.Min(Ceiling(dblMembLength(iNoOfCells * 2 + 1) - m2Bar.iEndDim - Math.Max(dblEndClTransvBar - 0.5 * dblExtWallThick, Math.Min(dblMembLength(iNoOfCells * 2 + 1) * dblLeftCritPt - dblMinEmb, dblMembLength(iNoOfCells * 2 + 1) * dblDevelopFact - GetDevelopmentLength(m2Bar.iBarSize, m2Bar.dblSpacing / 2, dblFloorThick - dblEdgeClTopOfFloor - BarDiameter(m2Bar.iBarSize), dblEdgeClTopOfFloor + BarDiameter(m2Bar.iBarSize) / 2, MyMaterials)))), Floor(dblExtWallThick + dblFloorExtension + dblCellSpan + 0.5 * dblIntWallThick - dblEndClTransvBar - m2Bar.iEndDim))
			End Select
			' m3Bar is a three-cell short top bar in the middle span, using size B from the span-2
			' design.
			If iNoOfCells = 3 Then
				m3Bar.iBarSize = MyFlexReinf2.iSizeB
				m3Bar.dblSpacing = MyFlexReinf2.dblSpacing * 2
				m3Bar.dblAsProv = BarArea(m3Bar.iBarSize) * 12 / m3Bar.dblSpacing
				m3Bar.dbl_de = dblFloorThick - dblMudMatThick - dblEdgeClTopOfFloor - BarDiameter(m3Bar.iBarSize) / 2

				i = 0
				' This reuses dblVc, dblPhiMn and dbl_dv from the block above, so it depends on
				' that block having run first for three cells.
				Do Until Math.Max(-dblSecForcesStr(8, i, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(8, i, 2, 0), dblVc)) > dblPhiMn Or i = 5
					i = i + 1
				Loop
				If i = 0 Then
					dblLeftCritPt = 0
				Else
					dblLeftCritPt = MyStdFun.Interpolate(dblPhiMn, Math.Max(-dblSecForcesStr(8, i - 1, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(8, i - 1, 2, 0), dblVc)), Math.Max(-dblSecForcesStr(8, i, 2, 0), Math.Min(4 / 3 * -dblSecForcesStr(8, i, 2, 0), dblVc)), i - 1, i) / 10
				End If
				'Check for longitudinal reinforcing fatigue stress
				dblLeftCritPt = Math.Min(dblLeftCritPt, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblLeftCritPt, m1Bar.dblAsProv, dbl_dv, 8))
				dblMinEmb = Math.Max(Math.Max(m3Bar.dbl_de, 15 * BarDiameter(m3Bar.iBarSize)), dblCellSpan / 20)
				dblDevelopFact = 0.5
				' Only the left side of member 8 is scanned. The same end dimension is then taken
				' off both ends, so the bar is centered in the span.
				m3Bar.iEndDim = Math.Max(0, Floor(Math.Min(dblMembLength(8) * dblLeftCritPt - dblMinEmb, dblMembLength(8) * dblDevelopFact - GetDevelopmentLength(m3Bar.iBarSize, m3Bar.dblSpacing / 2, dblFloorThick - dblEdgeClTopOfFloor - BarDiameter(m3Bar.iBarSize), dblEdgeClTopOfFloor + BarDiameter(m3Bar.iBarSize) / 2, MyMaterials))))
				' For example, a member length of 132 with an end dimension of 20 gives 92.
				m3Bar.iFullLength = dblMembLength(8) - 2 * m3Bar.iEndDim
			End If

			If iNoOfCells = 2 Or iNoOfCells = 3 Then
				m6Bar.iBarSize = MyFlexReinf4.iSizeB
				m6Bar.dblSpacing = MyFlexReinf4.dblSpacing * 2
				m6Bar.dblAsProv = BarArea(m6Bar.iBarSize) * 12 / m6Bar.dblSpacing
				m6Bar.dbl_de = dblFloorThick - dblEdgeClBottomOfFloor - BarDiameter(m6Bar.iBarSize) / 2
				' The bottom full-length bar uses the same length rule as m1Bar, extended to any
				' number of cells and interior walls.
				m6Bar.iFullLength = CInt(Floor(dblCellSpan * iNoOfCells + dblIntWallThick * (iNoOfCells - 1) + (dblExtWallThick + dblFloorExtension - dblEndClTransvBar) * 2))
			End If
			Select Case iNoOfCells
				Case 2
					m7Bar.iBarSize = MyFlexReinf4.iSizeA
					m7Bar.dblDiameter = BarDiameter(m7Bar.iBarSize)
					m7Bar.dblSpacing = MyFlexReinf4.dblSpacing * 2
					m7Bar.dblAsProv = BarArea(m7Bar.iBarSize) * 12 / m7Bar.dblSpacing
					m7Bar.dbl_de = dblFloorThick - dblEdgeClBottomOfFloor - BarDiameter(m7Bar.iBarSize) / 2

					dblDevelopFact = 0.5
					For i = 9 To 5 Step -1
						' The scan runs from station 9 toward station 5 to find the rightmost
						' station at or below zero. The zero crossing between that station and the
						' next is the inflection point near the interior wall.
						If dblSecForcesStr(5, i, 2, 1) <= 0 Then
							' For example, −20 at station 6 and +30 at station 7 put zero at 6.4,
							' giving a factor of 0.64.
							dblDevelopFact = MyStdFun.Interpolate(0, dblSecForcesStr(5, i, 2, 1), dblSecForcesStr(5, i + 1, 2, 1), i, i + 1) / 10
							Exit For
						End If
					Next
					If dblDevelopFact = 0.5 Then
						' When no crossing is found, the bar reaches half a span plus half the
						' wall plus 0.65 of the development length.
						m7Bar.iEndDim = CInt(Ceiling(0.5 * dblCellSpan + 0.5 * dblIntWallThick + 0.65 * GetDevelopmentLength(m7Bar.iBarSize, m7Bar.dblSpacing / 2, dblEdgeClBottomOfFloor, dblEdgeClBottomOfFloor + BarDiameter(CInt(m7Bar.iBarSize / 2)), MyMaterials)))
					Else
						' The minimum embedment here is the largest of de, 12 bar diameters and
						' span/16. For example, de 9, a 1.0 in. bar and span 120 give max(9, 12,
						' 7.5) = 12.
						dblMinEmb = Math.Max(Math.Max(m7Bar.dbl_de, 12 * BarDiameter(m7Bar.iBarSize)), 0.0625 * dblCellSpan)
						m7Bar.iEndDim = CInt(Ceiling(dblMembLength(5) * (1 - dblDevelopFact) + dblMinEmb))
					End If
					' The end dimension must also develop the bar beyond the interior-wall
					' critical section, so the larger of the two requirements is kept.
					m7Bar.iEndDim = CInt(Max(m7Bar.iEndDim, Ceiling(dblMembLength(5) * (1 - dblCritPtIntWallLt) + GetDevelopmentLength(m7Bar.iBarSize, m7Bar.dblSpacing / 2, dblEdgeClBottomOfFloor, dblEdgeClBottomOfFloor + BarDiameter(CInt(m7Bar.iBarSize / 2)), MyMaterials))))
					' With two cells the bar is symmetric about the interior wall, running the end
					' dimension into each span.
					m7Bar.iFullLength = 2 * m7Bar.iEndDim
				Case 3
					m7Bar.iBarSize = MyFlexReinf4.iSizeA
					m7Bar.dblDiameter = BarDiameter(m7Bar.iBarSize)
					m7Bar.dblSpacing = MyFlexReinf4.dblSpacing * 2
					m7Bar.dblAsProv = BarArea(m7Bar.iBarSize) * 12 / m7Bar.dblSpacing
					m7Bar.dbl_de = dblFloorThick - dblEdgeClBottomOfFloor - BarDiameter(m7Bar.iBarSize) / 2

					dblDevelopFact = 0.5
					For i = 9 To 5 Step -1
						If dblSecForcesStr(7, i, 2, 1) <= 0 Then
							dblDevelopFact = MyStdFun.Interpolate(0, dblSecForcesStr(7, i, 2, 1), dblSecForcesStr(7, i + 1, 2, 1), i, i + 1) / 10
							Exit For
						End If
					Next
					If dblDevelopFact = 0.5 Then
						m7Bar.iEndDim = CInt(Ceiling(0.5 * dblCellSpan + 0.5 * dblIntWallThick + 0.65 * GetDevelopmentLength(m7Bar.iBarSize, m7Bar.dblSpacing / 2, dblEdgeClBottomOfFloor, dblEdgeClBottomOfFloor + BarDiameter(CInt(m7Bar.iBarSize / 2)), MyMaterials)))
					Else
						dblMinEmb = Math.Max(Math.Max(m7Bar.dbl_de, 12 * BarDiameter(m7Bar.iBarSize)), 0.0625 * dblCellSpan)
						m7Bar.iEndDim = CInt(Ceiling(dblMembLength(7) * (1 - dblDevelopFact) + dblMinEmb))
					End If
					' The left half with three cells follows the two-cell steps on member 7.
					m7Bar.iEndDim = CInt(Max(m7Bar.iEndDim, Ceiling(dblMembLength(7) * (1 - dblCritPtIntWallLt) + GetDevelopmentLength(m7Bar.iBarSize, m7Bar.dblSpacing / 2, dblEdgeClBottomOfFloor, dblEdgeClBottomOfFloor + BarDiameter(CInt(m7Bar.iBarSize / 2)), MyMaterials))))
					dblDevelopFact = 0.5
					' The right side scans member 8 upward from station 1, and the zero crossing
					' lies between stations i−1 and i.
					For i = 1 To 5
						If dblSecForcesStr(8, i, 2, 1) <= 0 Then
							dblDevelopFact = MyStdFun.Interpolate(0, dblSecForcesStr(8, i - 1, 2, 1), dblSecForcesStr(8, i, 2, 1), i - 1, i) / 10
							Exit For
						End If
					Next
					If dblDevelopFact = 0.5 Then
						' iFullLength adds the right-side reach to the left end dimension, so the
						' bar need not be symmetric with three cells.
						m7Bar.iFullLength = CInt(m7Bar.iEndDim + Ceiling(0.5 * dblCellSpan + 0.5 * dblIntWallThick + 0.65 * GetDevelopmentLength(m7Bar.iBarSize, m7Bar.dblSpacing / 2, dblEdgeClBottomOfFloor, dblEdgeClBottomOfFloor + BarDiameter(CInt(m7Bar.iBarSize / 2)), MyMaterials)))
					Else
						dblMinEmb = Math.Max(Math.Max(m7Bar.dbl_de, 12 * BarDiameter(m7Bar.iBarSize)), 0.0625 * dblCellSpan)
						m7Bar.iFullLength = CInt(m7Bar.iEndDim + Ceiling(dblMembLength(8) * dblDevelopFact + dblMinEmb))
					End If
					' The right reach must also develop the bar past the right critical section of
					' the interior wall.
					m7Bar.iFullLength = CInt(Max(m7Bar.iFullLength, m7Bar.iEndDim + Ceiling(dblMembLength(8) * dblCritPtIntWallRt + GetDevelopmentLength(m7Bar.iBarSize, m7Bar.dblSpacing / 2, dblEdgeClBottomOfFloor, dblEdgeClBottomOfFloor + BarDiameter(CInt(m7Bar.iBarSize / 2)), MyMaterials))))
			End Select
		End If

		' Every design object and bar record is packaged as it stands, including defaults for
		' members not designed at this cell count or thickness.
		GetFloorDesign = New cls_FloorDesign
		GetFloorDesign.ExtWallFlexReinf = MyFlexReinf3
		GetFloorDesign.Span1FlexReinf = MyFlexReinf
		GetFloorDesign.IntWallFlexReinf = MyFlexReinf4
		' Holds a designed result only for three cells.
		GetFloorDesign.Span2FlexReinf = MyFlexReinf2
		' This may exceed both the starting and the maximum thickness when the search failed.
		GetFloorDesign.dblReqdFloorThick = dblFloorThick
		GetFloorDesign.dblCritPtExtWall = dblCritPtExtWall
		GetFloorDesign.m1Bar = m1Bar
		GetFloorDesign.m2Bar = m2Bar
		GetFloorDesign.m3Bar = m3Bar
		GetFloorDesign.m6Bar = m6Bar
		GetFloorDesign.m7Bar = m7Bar
		GetFloorDesign.strReport = strReport

	End Function

End Module
