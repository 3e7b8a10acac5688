' Computes concrete capacities for culvert walls and columns. Three shear-strength formulas each
' take material properties and section dimensions and return a capacity, and a column routine
' builds a factored axial-moment interaction diagram. GetColumnDesign drives the column work on
' one cls_ColumnProperties object. Each pass it sets the steel areas and depths, calls
' GetInteractionDiagram, compares the design rows against the diagram, and then raises the steel,
' shrinks the section or stops. GetInteractionDiagram reads the steel areas and depths from that
' object, so they must be set before each call. The shear functions do not depend on the column
' code.
Partial Module ConcreteDesign

	''' <summary>
	''' Calculate shear capacity per 5.14.5.3-1 and -2 for precast box
	''' </summary>
	''' <param name="MyMaterials">Object containing materials properties</param>
	''' <param name="iNoOfCells">Number of cells in the box (a minimum capacity applies to single cell boxes)</param>
	''' <param name="dblWidth">Unit width of section (1 inch)</param>
	''' <param name="dbl_de">Eff. shear depth (in)</param>
	''' <param name="dblReinfArea">Area of reinforcing steel (in^2)</param>
	''' <param name="dblDesignShear">Design shear for strength evaluation (takes it as positive)</param>
	''' <param name="dblDesignMoment">Design moment for strength evaluation (takes it as positive)</param>
	''' <returns>Shear capacity (kips)</returns>
	Public Function GetShearCapacityPer5_14_5_3(ByVal MyMaterials As cls_Materials, ByVal iNoOfCells As Integer, _
	  ByVal dblWidth As Double, ByVal dbl_de As Double, ByVal dblReinfArea As Double, ByVal dblDesignShear As Double, _
	  ByVal dblDesignMoment As Double)

		Dim MyUtilities As New StdFun
		Dim dblCapacity As Double

		' The ratio V*de/M chooses the branch, and above 1 the else branch drops it, so in effect
		' it is capped at 1. A zero moment gives +Infinity with positive shear and NaN with zero
		' shear; both fail the <= test and use the else branch.
		If dblDesignShear * dbl_de / dblDesignMoment <= 1.0 Then
			' Concrete term plus a steel term scaled by rho = As/(b*de) and the ratio, capped at
			' 0.126*sqrt(f'c), then times b*de. Example: f'c = 5, As = 0.5, b = 1, de = 10 and
			' ratio 0.5 give 0.1512 + 4.6*0.05*0.5 = 0.2662. That is below the cap of 0.2817, so
			' the capacity is 2.662.
			dblCapacity = Math.Min((0.0676 * Math.Sqrt(MyMaterials.dblConcCompStr) + 4.6 * (dblReinfArea / (dblWidth * dbl_de)) * _
			  (dblDesignShear * dbl_de / dblDesignMoment)), (0.126 * Math.Sqrt(MyMaterials.dblConcCompStr))) * dblWidth * dbl_de
		Else
			dblCapacity = Math.Min((0.0676 * Math.Sqrt(MyMaterials.dblConcCompStr) + 4.6 * (dblReinfArea / (dblWidth * dbl_de))), _
			  (0.126 * Math.Sqrt(MyMaterials.dblConcCompStr))) * dblWidth * dbl_de
		End If

		' The floor applies only when exactly one cell is given. In the example it is
		' 0.0948*2.236*10 = 2.12, so 2.662 stands.
		If iNoOfCells = 1 Then
			dblCapacity = Math.Max(dblCapacity, 0.0948 * Math.Sqrt(MyMaterials.dblConcCompStr) * dblWidth * dbl_de)
		End If

		Return dblCapacity

	End Function

	''' <summary>
	''' Calculates the shear capacity per C8.48.1-4.  Lesser of two equations is used as allowed in eq 5.14.5.3-2
	''' </summary>
	''' <param name="MyMaterials">Object containing all material props of walls in question</param>
	''' <param name="dblWidth">Unit width of section (1 inch)</param>
	''' <param name="dbl_de">Eff. shear depth (in)</param>
	''' <param name="dblReinfArea">Area of reinforcing steel (in^2)</param>
	''' <param name="dblDesignShear">Design shear for strength evaluation (takes it as positive)</param>
	''' <param name="dblDesignMoment">Design moment for strength evaluation (takes it as positive)</param>
	''' <returns>The Shear capacity in kips</returns>
	Public Function GetShearCapacityPerStdSpecEq8_48(ByVal MyMaterials As cls_Materials, ByVal _
	  dblWidth As Double, ByVal dbl_de As Double, ByVal dblReinfArea As Double, ByVal dblDesignShear As Double, _
	 ByVal dblDesignMoment As Double)

		Dim MyUtilities As New StdFun
		Dim dblCapacity As Double

		' Same branch rule as the precast-box formula: the ratio is used as is up to 1 and dropped
		' above 1, including the Infinity and NaN cases from a zero moment.
		If dblDesignShear * dbl_de / dblDesignMoment <= 1.0 Then
			' With dblConcCompStr in ksi, 1.9/sqrt(1000)*sqrt(f'c) equals 1.9*sqrt(f'c in psi)
			' expressed in ksi (1.9/sqrt(1000) = 0.0601), and likewise for 3.5.
			dblCapacity = Math.Min((1.9 / Math.Sqrt(1000) * Math.Sqrt(MyMaterials.dblConcCompStr) + _
			  2.5 * (dblReinfArea / (dblWidth * dbl_de)) * (dblDesignShear * dbl_de / dblDesignMoment)), _
			  (3.5 / Math.Sqrt(1000) * Math.Sqrt(MyMaterials.dblConcCompStr))) * dblWidth * dbl_de
		Else
			dblCapacity = Math.Min((1.9 / Math.Sqrt(1000) * Math.Sqrt(MyMaterials.dblConcCompStr) + _
			  2.5 * (dblReinfArea / (dblWidth * dbl_de))), _
			  (3.5 / Math.Sqrt(1000) * Math.Sqrt(MyMaterials.dblConcCompStr))) * dblWidth * dbl_de
		End If

		' Unlike the precast-box version, this floor is applied to every section, so the result is
		' never below 2.0/sqrt(1000)*sqrt(f'c)*b*de.
		dblCapacity = Math.Max(dblCapacity, 2.0 / Math.Sqrt(1000) * Math.Sqrt(MyMaterials.dblConcCompStr) * _
		  dblWidth * dbl_de)

		Return dblCapacity

	End Function

	''' <summary>
	''' Calculate shear capacity per 5.8.3.4.2 (Prestressed Segmental Bridges). Assumes As in tension face.
	''' </summary>
	''' <param name="MyMaterials">Object containing materials properties</param>
	''' <param name="dblWidth">Unit width of section (1 inch)</param>
	''' <param name="dbl_dv">Eff. shear depth (in)</param>
	''' <param name="dblReinfArea">Area of reinforcing steel (in^2)</param>
	''' <param name="dblDesignShear">Design shear for strength evaluation (takes it as positive)</param>
	''' <param name="dblDesignMoment">Design moment for strength evaluation (takes it as positive)</param>
	''' <param name="dblDesignAxialForce">Design thrust (kips) Tension (+). For applications where thrust force increases the shear capacity.  For stress blocks, typically a conservative value for thrust can be assumed because the affects of thrust force on shear capacity of segments is typically small compared to the shear capacity.</param>
	''' <returns>Shear capacity (kips)</returns>
	Public Function GetShearCapacityPer5_8_3_4_2(ByVal MyMaterials As cls_Materials, ByVal dblWidth As Double, _
	ByVal dbl_dv As Double, ByVal dblReinfArea As Double, ByVal dblDesignAxialForce As Double, ByVal dblDesignShear As Double, _
	ByVal dblDesignMoment As Double)

		Dim dblReinfStrainAtdv As Double
		Dim dblThetaFact As Double
		Dim dblB As Double

		' Steel strain at the shear depth. The moment term is at least V (through the Max with
		' V*dv); half the axial force (tension positive) and V are added, and the sum is divided
		' by Es*As. The parameter list puts the axial force before shear and moment. A positive
		' numerator over zero steel area gives Infinity, which the clamp below turns into 0.006.
		dblReinfStrainAtdv = (Math.Max(dblDesignMoment, dblDesignShear * dbl_dv) / dbl_dv + 0.5 * dblDesignAxialForce + dblDesignShear) / _
		  (MyMaterials.dblReinfModOfElasticity * dblReinfArea)

		' Negative (compressive) strain counts as zero, and strain is limited to 0.006.
		dblReinfStrainAtdv = Math.Min(Math.Max(0.0, dblReinfStrainAtdv), 0.006)

		' Spacing term dv*1.38/(ag + 0.63), held between 12 and 80. Example: dv = 10 and ag = 0.75
		' give 10, which is raised to 12.
		dblB = Math.Min((Math.Max(dbl_dv * 1.38 / (MyMaterials.dblMaxAggSize + 0.63), 12.0)), 80.0)

		' The factor falls as strain or the spacing term grows. Example: strain 0.001 and term 12
		' give 4.8/1.75*51/51 = 2.743.
		dblThetaFact = 4.8 / (1 + 750 * dblReinfStrainAtdv) * (51 / (39 + dblB))

		' The smaller of the concrete shear 0.0316*factor*sqrt(f'c)*b*dv and the limit
		' 0.25*f'c*b*dv. Continuing with f'c = 5 and b = 1: 0.0316*2.743*2.236*10 = 1.94 against
		' 12.5.
		Return Math.Min(0.0316 * dblThetaFact * Math.Sqrt(MyMaterials.dblConcCompStr) * dblWidth * dbl_dv, _
		0.25 * MyMaterials.dblConcCompStr * dblWidth * dbl_dv)

	End Function

	''' <summary>
	''' Builds a factored axial-moment curve for a rectangular section with one tension and one
	''' compression steel layer by sweeping the neutral-axis depth from near zero past the balanced
	''' depth. Each row holds (phi*Pn, phi*Mn) with compression positive. Row 0 is pure tension, and
	''' the last two rows close the curve at the capped axial load.
	''' </summary>
	Public Function GetInteractionDiagram(ByVal MyColumn As cls_ColumnProperties, ByVal MyResistFactors As cls_ResistFactors, _
	 ByVal MyMaterials As cls_Materials, ByVal MyCulvertOptions As cls_CulvOptions) As cls_ColumnCapacity

		Dim MyUtilities As New StdFun
		Dim dblF_Y As Double, dblFc As Double, dblColWidth As Double, dblColHeight As Double
		Dim dblAsTens As Double, dblAsComp As Double, dbl_dTens As Double, dbl_dComp As Double
		Dim dblPhiTens As Double, dblPhiComp As Double
		Dim dblEs As Double
		Dim dblStrnYForReinf As Double
		Dim dblPnDecompr As Double, dblPnMax As Double
		Dim dblPhiC As Double
		Dim dblStrainTens As Double, dblStrainComp As Double
		Dim dblStrnXForConc As Double
		Dim dblBeta As Double
		Dim dblTensForce As Double
		Dim dblCompForce As Double
		' Number of equal steps in c from zero to the balanced depth.
		Dim iNoOfPts As Integer = 10
		Dim i As Integer
		Dim iPntCtr As Integer
		Dim dblAsFact As Double
		' Rows 0 to 100, columns axial and moment; the sweep has to pass the axial cap within
		' these rows.
		Dim dblInterDiaPnts(100, 1) As Double

		dblF_Y = MyMaterials.dblReinfYieldStr
		dblFc = MyMaterials.dblConcCompStr
		dblColWidth = MyColumn.dblSecWidth
		dblColHeight = MyColumn.dblSecHeight
		dblAsTens = MyColumn.dblAsTens
		dblAsComp = MyColumn.dblAsComp
		dbl_dTens = MyColumn.dbl_dTens
		dbl_dComp = MyColumn.dbl_dComp
		dblPhiTens = MyResistFactors.dblPhiTens
		dblPhiComp = MyResistFactors.dblPhiComp

		' Holds the steel yield strain fy/Es with Es = 29000; fy = 60 gives 0.00207.
		dblEs = dblF_Y / 29000

		' LFR rating (neither LRFR nor design mode) uses the LFR compression factor; every other
		' mode keeps the LRFD one.
		If ((Not MyCulvertOptions.bIsRatingMethodLRFR) And (Not MyCulvertOptions.bIsProgramInDesignMode)) Then
			dblPhiComp = MyResistFactors.dblLFR_PhiComp
		Else
			dblPhiComp = MyResistFactors.dblPhiComp
		End If

		' Total steel area, removed from the gross area for the concrete share of the axial cap.
		dblAsFact = dblAsTens + dblAsComp

		' Axial cap: 0.8 times the factored squash load 0.85*f'c*(Ag - Ast) + Ast*fy. The curve is
		' closed at this value at the end.
		dblPnMax = dblPhiComp * 0.8 * (0.85 * dblFc * (dblColWidth * dblColHeight - dblAsFact) + dblAsFact * dblF_Y)

		' Pure tension: all steel at yield, negative axial load, zero moment.
		dblInterDiaPnts(0, 0) = -dblPhiTens * (dblAsComp + dblAsTens) * dblF_Y
		dblInterDiaPnts(0, 1) = 0

		dblEs = dblF_Y / 29000
		' Neutral-axis depth at balanced strain, with concrete at 0.003 and the tension steel at
		' yield. Example: d = 10 and fy = 60 give 10*0.003/(0.00207 + 0.003) = 5.92.
		dblStrnYForReinf = (dbl_dTens * (0.003 / (dblEs + 0.003)))

		For i = 1 To iNoOfPts ' iterate for strain at tension face of reinf'g from zero up to that required to puts reinf'g at yield
			' dblPnDecompr holds the neutral-axis depth c, stepping by a tenth of the balanced
			' depth. With 5.92 the first c is 0.592 and the tenth is the balanced depth.
			dblPnDecompr = i * (dblStrnYForReinf / iNoOfPts)
			' Strain from similar triangles with 0.003 at the compression face. Because c never
			' passes the balanced depth in this loop, the strain is at least yield, so the force
			' is taken at yield.
			dblStrainTens = (0.003 * (((dbl_dTens - dblPnDecompr) / dblPnDecompr)))

			dblTensForce = dblF_Y * dblAsTens

			' Negative when the steel at d' lies below the neutral axis. The force is capped at
			' fy*As and keeps the sign of the strain.
			dblStrainComp = 0.003 * (((dblPnDecompr - dbl_dComp) / dblPnDecompr))

			If ((Math.Abs(29000 * dblStrainComp) > dblF_Y)) Then
				dblCompForce = dblF_Y * dblAsComp * (dblStrainComp / Math.Abs(dblStrainComp))
			Else
				dblCompForce = 29000 * dblStrainComp * dblAsComp
			End If

			' Stress-block factor: 0.85, less 0.05 per whole ksi above 4, kept between 0.65 and
			' 0.85. For example 4.5 gives 0.85, 5 gives 0.80, 8 gives 0.65, and below 4 the cap
			' keeps 0.85.
			dblBeta = Math.Min(Math.Max(0.65, 0.85 - 0.05 * Math.Floor((dblFc - 4))), 0.85)
			' Holds the concrete block force 0.85*f'c*b*beta1*c. This phase does not deduct
			' displaced steel.
			dblStrnXForConc = (0.85 * dblFc * dblColWidth * dblBeta * dblPnDecompr)

			' LFR rating: phi moves from phiTens toward phiComp as P/(f'c*Ag) grows, clamped
			' between the two. Example: phiTens 0.9, phiComp 0.7 and P/(f'c*Ag) = 0.05 give 0.9/(1
			' + 2*0.05) = 0.818. Net tension pushes the quotient above phiTens, and the Min
			' returns phiTens.
			If (Not MyCulvertOptions.bIsProgramInDesignMode) And (Not MyCulvertOptions.bIsRatingMethodLRFR) Then
				dblPhiC = Math.Min(dblPhiTens, Math.Max(dblPhiComp, dblPhiTens / (1 + (dblPhiTens - dblPhiComp) _
				  / 0.1 * (dblStrnXForConc + dblCompForce - dblTensForce) _
				  / dblFc / (dblColWidth * dblColHeight))))
			ElseIf dblStrainTens >= 0.005 Then
				' LRFD: tension-controlled at strain 0.005 or more and compression-controlled at
				' or below yield. Between these, StdFun.Interpolate gets those two strains and the
				' two factors as endpoints.
				dblPhiC = dblPhiTens
			ElseIf dblStrainTens <= dblEs Then
				dblPhiC = dblPhiComp
			Else
				dblPhiC = MyUtilities.Interpolate(dblStrainTens, dblEs, 0.005, dblPhiComp, dblPhiTens)
			End If

			' Axial load and moment about mid-depth: the concrete resultant acts at beta1*c/2 from
			' the face, the compression steel at d' and the tension steel at d.
			dblInterDiaPnts(i, 0) = dblPhiC * (dblStrnXForConc + dblCompForce - dblTensForce)
			dblInterDiaPnts(i, 1) = dblPhiC * ((dblStrnXForConc * (dblColHeight / 2 - dblBeta * dblPnDecompr / 2)) _
			+ dblCompForce * (dblColHeight / 2 - dbl_dComp) _
			+ dblTensForce * (dbl_dTens - dblColHeight / 2))

		Next i

		' Past balanced, c grows by 1 per row with phi fixed at phiComp until a row's axial load
		' exceeds the cap. On entry i is 11, one past the For loop. If row 10 already exceeds the
		' cap, the body never runs.
		Do Until dblInterDiaPnts(i - 1, 0) > dblPnMax

			dblPnDecompr = dblPnDecompr + 1

			dblStrainTens = (0.003 * (((dbl_dTens - dblPnDecompr) / dblPnDecompr)))

			' Beyond balanced the tension steel may be elastic, or compressed once c passes d. Its
			' force is capped at fy*As with the sign of the strain.
			If ((Math.Abs(29000 * dblStrainTens) > dblF_Y)) Then
				dblTensForce = dblF_Y * dblAsTens * (dblStrainTens / Math.Abs(dblStrainTens))
			Else
				dblTensForce = 29000 * dblStrainTens * dblAsTens
			End If

			dblStrainComp = (0.003 * (((dblPnDecompr - dbl_dComp) / dblPnDecompr)))

			If Math.Abs(29000 * dblStrainComp) > dblF_Y Then
				dblCompForce = dblF_Y * dblAsComp * (dblStrainComp / Math.Abs(dblStrainComp))
			Else
				dblCompForce = 29000 * dblStrainComp * dblAsComp
			End If

			' Concrete force deducts displaced steel. While the block beta1*c is shallower than d,
			' only the compression layer is deducted. Once it reaches d, both layers are deducted.
			' Past the full depth h, the force is the whole section less all steel.
			If dbl_dTens > dblBeta * dblPnDecompr Then
				dblStrnXForConc = (0.85 * dblFc * (dblColWidth * dblBeta * dblPnDecompr - dblAsComp))

			Else
				If dblBeta * dblPnDecompr <= dblColHeight Then
					dblStrnXForConc = (0.85 * dblFc * (dblColWidth * dblBeta * dblPnDecompr - dblAsFact))
				Else
					dblStrnXForConc = (0.85 * dblFc * (dblColWidth * dblColHeight - dblAsFact))
				End If
			End If

			' Every row past the balanced point uses the compression-controlled factor.
			dblPhiC = dblPhiComp

			dblInterDiaPnts(i, 0) = dblPhiC * (dblStrnXForConc + dblCompForce - dblTensForce)
			dblInterDiaPnts(i, 1) = dblPhiC * ((dblStrnXForConc * (dblColHeight / 2 - dblBeta * dblPnDecompr / 2)) _
			+ dblCompForce * (dblColHeight / 2 - dbl_dComp) _
			+ dblTensForce * (dbl_dTens - dblColHeight / 2))

			i = i + 1

		Loop

		' i now indexes the last filled row, the first one above the cap. Its moment is
		' interpolated at the cap against the row before, and its axial load is set to the cap.
		i = i - 1
		dblInterDiaPnts(i, 1) = MyUtilities.Interpolate(dblPnMax, dblInterDiaPnts(i - 1, 0), dblInterDiaPnts(i, 0), dblInterDiaPnts(i - 1, 1), dblInterDiaPnts(i, 1))
		dblInterDiaPnts(i, 0) = dblPnMax
		' An extra row at (cap, 0) closes the curve on the axial axis, so iPntCtr is the last used
		' row.
		dblInterDiaPnts(i + 1, 0) = dblPnMax
		dblInterDiaPnts(i + 1, 1) = 0

		iPntCtr = i + 1

		' Values are floored to 0.001. For negatives Math.Floor moves away from zero, so -12.3456
		' becomes -12.346.
		For i = 0 To iPntCtr
			dblInterDiaPnts(i, 0) = (Math.Floor(dblInterDiaPnts(i, 0) * 1000)) / 1000
			dblInterDiaPnts(i, 1) = (Math.Floor((dblInterDiaPnts(i, 1)) * 1000)) / 1000
		Next i

		Dim MyColumnCapacity As New cls_ColumnCapacity
		' Rows above iUpperBound in the 101-row array stay zero.
		MyColumnCapacity.iUpperBound = iPntCtr
		MyColumnCapacity.dblInterDiaPoints = dblInterDiaPnts

		Return MyColumnCapacity

	End Function

	''' <summary>
	''' This method will design a column based on input loads.  Sections without enough capacity will be reinforced, sections with 
	''' sufficient capacity will be evaluated to see if capacity can be decreased.  If the previous capacity was found to be too small
	''' the previous configuration will be reported as the design.  If the capacity was found to large then the previous configuration is reduced
	''' to reduce reinforcing and then checked to see if capcity is adequate.  Reinforcing will be increased if only moderately adequate.  Once
	''' capacity is adequate and reinforcing will not be increased, loop will exit and design will be reported.  If previous increase in reinforcing
	''' was adequate to satisfy design requirements then no more reduction will result and design will be reported.
	''' </summary>
	''' <param name="MyResistFactors">Object containing current resistance factors for ultimate limit state</param>
	''' <param name="MyMaterials">Object containing materials properties</param>
	''' <param name="MyCulvOptions">Object containing program options</param>
	''' <param name="MyColProps">Object containing column props (straight from wall or headwall stem)</param>
	''' <param name="dblDsnForces">Array containing ultimate load results</param>
	''' <param name="iLoopLimit">To set the number of final iterations of design forces in the column design table</param>
	Public Function GetColumnDesign(ByVal MyResistFactors As cls_ResistFactors, ByVal MyMaterials As cls_Materials, _
	  ByVal MyCulvOptions As cls_CulvOptions, ByVal MyColProps As cls_ColumnProperties, ByVal dblDsnForces(,) As Double, _
	  ByVal iLoopLimit As Integer) As cls_ColumnDesign

		Dim MyUtilities As New StdFun
		Dim MyColumnCapacity As New cls_ColumnCapacity
		Dim dblF_Y As Double
		Dim dblFc As Double
		Dim dblColWidth As Double
		Dim dblPhiMn(11) As Double
		Dim dblColHeight As Double
		Dim dblAsFact As Double
		Dim dblAsTensPrev As Double, dblAsCompPrev As Double
		Dim bComplete As Boolean
		Dim i As Integer
		Dim bAdequate As Boolean
		Dim bIncReinf As Boolean
		Dim bChkMomentRatio As Boolean
		Dim bReduceReinf As Boolean
		Dim bMinReinf As Boolean
		Dim bIsThickerSectReqd As Boolean
		Dim strReport As String

		dblFc = MyMaterials.dblConcCompStr
		dblF_Y = MyMaterials.dblReinfYieldStr
		dblColWidth = MyColProps.dblSecWidth
		dblColHeight = MyColProps.dblSecHeight

		' Minimum steel ratio 0.135*f'c/fy, as cited in the report text; f'c = 5 and fy = 60 give
		' 0.01125.
		dblAsFact = 0.135 * dblFc / dblF_Y

		' The tension face gets dblRatioTens of the minimum total but no less than dblMinAsTens.
		' The compression face gets the rest, but at least 0.2 in^2 per 12 in of width.
		MyColProps.dblAsTens = Math.Max(MyColProps.dblRatioTens * dblAsFact * MyColProps.dblSecHeight * MyColProps.dblSecWidth, MyColProps.dblMinAsTens)
		MyColProps.dblAsComp = Math.Max(dblAsFact * MyColProps.dblSecHeight * MyColProps.dblSecWidth - MyColProps.dblAsTens, _
		   MyColProps.dblSecWidth / 12.0 * 0.2)
		' Depths from the compression face: cover plus 0.5 to each bar layer.
		MyColProps.dbl_dTens = MyColProps.dblSecHeight - MyColProps.dblEdgeClTens - 0.5
		MyColProps.dbl_dComp = MyColProps.dblEdgeClComp + 0.5

		strReport = ("Initial iteration will set reinforcing to minimum per AASHTO LRFD Eq. 5.7.4.2-3." & vbNewLine & vbNewLine)

		Dim iIterationCounter As Integer = 0
		bIsThickerSectReqd = False
		bComplete = False
		' Each pass builds the diagram for the current properties, checks axial limits, tabulates
		' moments and then adjusts steel or section. The loop ends when a decision sets bComplete
		' or the 4% limit sets bIsThickerSectReqd.
		Do Until bComplete Or bIsThickerSectReqd

			iIterationCounter = iIterationCounter + 1

			strReport = strReport & "Column Design - Iteration #" & iIterationCounter & vbNewLine
			strReport = strReport & "Column Properties:" & vbTab & "Height = " & MyColProps.dblSecHeight.ToString("0.00") _
			& " in" & vbNewLine
			strReport = strReport & vbTab & vbTab & vbTab & "Width = " & MyColProps.dblSecWidth.ToString("0.00") _
			 & " in" & vbNewLine
			strReport = strReport & vbTab & vbTab & vbTab & "As - Tension Face = " & MyColProps.dblAsTens.ToString("0.000") _
			& " in^2" & vbNewLine
			strReport = strReport & vbTab & vbTab & vbTab & "As - Compression Face = " & MyColProps.dblAsComp.ToString("0.000") _
			& " in^2" & vbNewLine & vbNewLine

			' Must follow every change to the steel areas, depths or dimensions on MyColProps,
			' because the diagram is built from them.
			MyColumnCapacity = GetInteractionDiagram(MyColProps, MyResistFactors, MyMaterials, MyCulvOptions)

			bAdequate = True

			' Rows come in pairs. The even row's Pu is checked against the pure-tension end (row
			' 0) and the odd row's Pu against the capped compression end, and the first failure
			' ends the scan.
			For i = 0 To iLoopLimit - 1 Step 2
				If (dblDsnForces(i, 0) < MyColumnCapacity.dblInterDiaPoints(0, 0)) _
				   Or (dblDsnForces(i + 1, 0) > MyColumnCapacity.dblInterDiaPoints(MyColumnCapacity.iUpperBound, 0)) Then
					bAdequate = False

					' bMinReinf is set once a reduction has been tried, so a failure now means the
					' previous pass's steel is final.
					If bMinReinf Then
						strReport = strReport & "Current section has insufficient axial capacity.  Final design was reached on" & vbNewLine
						strReport = strReport & "previous iteration." & vbNewLine & vbNewLine
						Exit For
					Else
						strReport = strReport & "Section has insufficient axial capacity.  Reinforcing will be increased by 0.1%." _
						  & vbNewLine & vbNewLine
						Exit For
					End If
				End If
			Next

			If bAdequate Then
				strReport = strReport & "Load Case" & vbTab & vbTab & "Pu (kip)" & vbTab & "Mu (in-kip)" _
				  & vbTab & "PhiMn (in-kip)" & vbNewLine

				' For each row, the first diagram point whose axial load exceeds Pu brackets it
				' with the point before, and PhiMn is interpolated between their moments. dblPhiMn
				' has 12 entries, one per labelled row. A row whose Pu is above every point keeps
				' its earlier PhiMn and prints no line.
				For i = 0 To iLoopLimit
					For j As Integer = 1 To MyColumnCapacity.iUpperBound
						If MyColumnCapacity.dblInterDiaPoints(j, 0) > dblDsnForces(i, 0) Then

							dblPhiMn(i) = MyUtilities.Interpolate(dblDsnForces(i, 0), MyColumnCapacity.dblInterDiaPoints(j - 1, 0), _
											 MyColumnCapacity.dblInterDiaPoints(j, 0), MyColumnCapacity.dblInterDiaPoints(j - 1, 1), _
											 MyColumnCapacity.dblInterDiaPoints(j, 1))

							' Labels go by row pair: rows 0 and 1 are Strength I Case A, through
							' rows 10 and 11 as Strength II Case C.
							Select Case i
								Case 0 To 1
									strReport = strReport & "Str I - Case A" & vbTab & vbTab & dblDsnForces(i, 0).ToString("0.0") _
									  & vbTab & vbTab & dblDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblPhiMn(i).ToString("0.0")
								Case 2 To 3
									strReport = strReport & "Str I - Case B" & vbTab & vbTab & dblDsnForces(i, 0).ToString("0.0") _
									  & vbTab & vbTab & dblDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblPhiMn(i).ToString("0.0")
								Case 4 To 5
									strReport = strReport & "Str I - Case C" & vbTab & vbTab & dblDsnForces(i, 0).ToString("0.0") _
									  & vbTab & vbTab & dblDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblPhiMn(i).ToString("0.0")
								Case 6 To 7
									strReport = strReport & "Str II - Case A" & vbTab & vbTab & dblDsnForces(i, 0).ToString("0.0") _
									  & vbTab & vbTab & dblDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblPhiMn(i).ToString("0.0")
								Case 8 To 9
									strReport = strReport & "Str II - Case B" & vbTab & vbTab & dblDsnForces(i, 0).ToString("0.0") _
									  & vbTab & vbTab & dblDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblPhiMn(i).ToString("0.0")
								Case 10 To 11
									strReport = strReport & "Str II - Case C" & vbTab & vbTab & dblDsnForces(i, 0).ToString("0.0") _
									  & vbTab & vbTab & dblDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblPhiMn(i).ToString("0.0")
							End Select
							If dblDsnForces(i, 1) > dblPhiMn(i) Then
								strReport = strReport & "*" & vbNewLine
							Else
								strReport = strReport & vbNewLine
							End If
							Exit For
						End If
					Next
				Next i
				strReport = strReport & "* Indicates Mu > PhiMn" & vbNewLine & vbNewLine
			End If

			' Decision scan in row order, where the first row that decides ends the scan. A row
			' with PhiMn of at least 1.1*Mu sets bIncReinf, which sends the pass to the reduction
			' block below unless a later row clears it.
			For i = 0 To iLoopLimit
				' Axial failure: after a reduction, the saved steel is restored and the design
				' ends. Otherwise the steel is raised by 0.1% of Ag.
				If Not bAdequate Then
					If bMinReinf Then
						bIncReinf = False
						bComplete = True
						MyColProps.dblAsTens = dblAsTensPrev
						MyColProps.dblAsComp = dblAsCompPrev
						Exit For
					Else
						bIncReinf = False
						' Marks that steel has been raised, so a later pass with ample capacity
						' stops instead of shrinking the section.
						bReduceReinf = True
						dblAsTensPrev = MyColProps.dblAsTens
						dblAsCompPrev = MyColProps.dblAsComp
						' Exterior walls add the full 0.1% of Ag to the tension face; other
						' members split it by dblRatioTens and dblRatioComp. A 12 x 12 section
						' gains 0.144 in^2.
						If MyColProps.bIsExtWall Then
							MyColProps.dblAsTens = MyColProps.dblAsTens + MyColProps.dblSecWidth * MyColProps.dblSecHeight * 0.001
						Else
							MyColProps.dblAsTens = (MyColProps.dblAsTens / (MyColProps.dblSecWidth * MyColProps.dblSecHeight) + 0.001 * _
							  MyColProps.dblRatioTens) * MyColProps.dblSecWidth * MyColProps.dblSecHeight
							MyColProps.dblAsComp = (MyColProps.dblAsComp / (MyColProps.dblSecWidth * MyColProps.dblSecHeight) + 0.001 * _
							  MyColProps.dblRatioComp) * MyColProps.dblSecWidth * MyColProps.dblSecHeight
						End If

						' Total steel above 4% of the current Ag stops the loop and flags a
						' thicker section. The raised areas are then the ones returned.
						If (MyColProps.dblAsTens + MyColProps.dblAsComp) / (MyColProps.dblSecHeight * MyColProps.dblSecWidth) > 0.04 Then
							bIsThickerSectReqd = True
							strReport = strReport & "Reinforcing has reached maximum limit of 4.0%.  Wall thickness will be" & vbNewLine
							strReport = strReport & "increased." & vbNewLine & vbNewLine
							Exit For
						Else
							Exit For
						End If

					End If
				ElseIf (dblDsnForces(i, 1) > dblPhiMn(i)) Then
					If bMinReinf Then
						bIncReinf = False
						bComplete = True
						strReport = strReport & "Final design was reached on previous iteration." & vbNewLine & vbNewLine
						MyColProps.dblAsTens = dblAsTensPrev
						MyColProps.dblAsComp = dblAsCompPrev
						Exit For
					Else
						bIncReinf = False
						bReduceReinf = True
						dblAsTensPrev = MyColProps.dblAsTens
						dblAsCompPrev = MyColProps.dblAsComp

						If MyColProps.bIsExtWall Then
							MyColProps.dblAsTens = MyColProps.dblAsTens + MyColProps.dblSecWidth * MyColProps.dblSecHeight * 0.001
						Else
							MyColProps.dblAsTens = (MyColProps.dblAsTens / (MyColProps.dblSecWidth * MyColProps.dblSecHeight) + 0.001 * _
							  MyColProps.dblRatioTens) * MyColProps.dblSecWidth * MyColProps.dblSecHeight
							MyColProps.dblAsComp = (MyColProps.dblAsComp / (MyColProps.dblSecWidth * MyColProps.dblSecHeight) + 0.001 * _
							  MyColProps.dblRatioComp) * MyColProps.dblSecWidth * MyColProps.dblSecHeight
						End If

						If (MyColProps.dblAsTens + MyColProps.dblAsComp) / (MyColProps.dblSecHeight * MyColProps.dblSecWidth) > 0.04 Then
							bIsThickerSectReqd = True
							strReport = strReport & "Reinforcing has reached maximum limit of 4.0%.  Wall thickness will be" _
							  & vbNewLine
							strReport = strReport & "increased." & vbNewLine & vbNewLine
							Exit For
						Else
							strReport = strReport & "Reinforcing will be increased by 0.1%." & vbNewLine & vbNewLine
							Exit For
						End If

					End If
				ElseIf 1.1 * dblDsnForces(i, 1) > dblPhiMn(i) Then
					' PhiMn lies between Mu and 1.1*Mu. The design is finished unless a later row
					' still has Mu above PhiMn, in which case the scan moves on so that row can
					' trigger an increase.
					bChkMomentRatio = False
					If i < iLoopLimit Then
						For j As Integer = i + 1 To iLoopLimit
							If dblDsnForces(j, 1) > dblPhiMn(j) Then
								bChkMomentRatio = True
							End If
						Next j
					End If

					If bChkMomentRatio Then
						Continue For
					Else
						bComplete = True
						bIncReinf = False
						strReport = strReport & "Design requirements are satisfied. PhiMn is within range of Mu and 1.1*Mu." & vbNewLine & vbNewLine
						Exit For
					End If

				Else
					' Capacity is at least 10% above Mu here, and later rows can still override
					' this flag.
					bIncReinf = True
				End If
			Next i

			If bIncReinf Then
				' Steel was raised on an earlier pass, so that raised configuration is final.
				If bReduceReinf = True Then
					bComplete = True
					strReport = strReport & "Previous increase in reinforcing was adequate to satisfy design requirements." _
					  & vbNewLine & vbNewLine
				Else
					' Reduction: save the current steel, shrink both dimensions and reset the
					' steel to the minimum ratio, but not below 1%.
					bMinReinf = True
					dblAsTensPrev = MyColProps.dblAsTens
					dblAsCompPrev = MyColProps.dblAsComp

					' The first reduction scales each dimension by min(sqrt(100*ratio),
					' sqrt(0.9)), cutting Ag to at most 90%. A ratio of 0.00675 (f'c 3, fy 60)
					' drops Ag to 67.5%, while 0.01125 uses sqrt(0.9). Each later pass cuts Ag by
					' 10%.
					If iIterationCounter = 1 Then
						MyColProps.dblSecHeight = Math.Min(Math.Sqrt(100 * dblAsFact), Math.Sqrt(0.9)) * MyColProps.dblSecHeight
						MyColProps.dblSecWidth = Math.Min(Math.Sqrt(100 * dblAsFact), Math.Sqrt(0.9)) * MyColProps.dblSecWidth


						MyColProps.dblAsTens = Math.Max(MyColProps.dblRatioTens * Math.Max(dblAsFact, 0.01) * MyColProps.dblSecHeight * MyColProps.dblSecWidth, MyColProps.dblMinAsTens)
						MyColProps.dblAsComp = Math.Max(Math.Max(dblAsFact, 0.01) * MyColProps.dblSecHeight * MyColProps.dblSecWidth - _
						  MyColProps.dblAsTens, MyColProps.dblSecWidth / 12.0 * 0.2)
					Else
						MyColProps.dblSecHeight = MyColProps.dblSecHeight * Math.Sqrt(0.9)
						MyColProps.dblSecWidth = MyColProps.dblSecWidth * Math.Sqrt(0.9)
						MyColProps.dblAsTens = Math.Max(MyColProps.dblRatioTens * Math.Max(dblAsFact, 0.01) * MyColProps.dblSecHeight * MyColProps.dblSecWidth, MyColProps.dblMinAsTens)
						MyColProps.dblAsComp = Math.Max(Math.Max(dblAsFact, 0.01) * MyColProps.dblSecHeight * MyColProps.dblSecWidth - _
						  MyColProps.dblAsTens, MyColProps.dblSecWidth / 12.0 * 0.2)
					End If
					MyColProps.dbl_dTens = MyColProps.dblSecHeight - MyColProps.dblEdgeClTens - 0.5
					MyColProps.dbl_dComp = MyColProps.dblEdgeClComp + 0.5

					' Totals are compared with 0.5% of the dimensions read at entry, not the
					' reduced ones. Falling below that, or either face reaching the 0.2
					' in^2-per-foot floor, restores the saved steel and ends the design.
					If MyColProps.dblAsTens + MyColProps.dblAsComp < 0.005 * dblColHeight * dblColWidth Then
						bComplete = True
						MyColProps.dblAsTens = dblAsTensPrev
						MyColProps.dblAsComp = dblAsCompPrev
						strReport = strReport & "Reinforcing has reached minimum limit of 0.5%.  Design requirements are" _
						  & vbNewLine
						strReport = strReport & "satisfied." & vbNewLine & vbNewLine
					ElseIf MyColProps.dblAsTens <= MyColProps.dblSecWidth / 12.0 * 0.2 Or MyColProps.dblAsComp <= _
					  MyColProps.dblSecWidth / 12.0 * 0.2 Then
						bComplete = True
						MyColProps.dblAsTens = dblAsTensPrev
						MyColProps.dblAsComp = dblAsCompPrev
						strReport = strReport & "Reinforcing has reached minimum limit of #4 @ 12 in. on one face.  Design" _
						  & vbNewLine
						strReport = strReport & "are satisfied." & vbNewLine & vbNewLine
					Else
						strReport = strReport & "Reduce effective section and set reinforcing to minimum per AASHTO LRFD" & vbNewLine
						strReport = strReport & "Art. 5.7.4.2." & vbNewLine & vbNewLine
					End If
				End If
			End If
		Loop
		' When the 4% limit ended the loop, the report asks for new forces and lists no final
		' areas.
		If bIsThickerSectReqd Then
			strReport = strReport + "Recalculate forces using new wall thickness." & vbNewLine & vbNewLine
		Else
			strReport = strReport + "Final Column Design:" & vbNewLine
			strReport = strReport & "As Required - Tension Face = " & MyColProps.dblAsTens.ToString("0.000") _
			  & " in^2" & vbNewLine
			strReport = strReport & "As Required - Compression Face = " & MyColProps.dblAsComp.ToString("0.000") _
			  & " in^2" & vbNewLine & vbNewLine
		End If

		Dim MyColumnDesign As New cls_ColumnDesign
		MyColumnDesign.dblReqdAsComp = MyColProps.dblAsComp
		MyColumnDesign.dblReqdAsTens = MyColProps.dblAsTens
		MyColumnDesign.bIsLargerSecReqd = bIsThickerSectReqd
		MyColumnDesign.strReport = strReport

		Return MyColumnDesign

	End Function

End Module
