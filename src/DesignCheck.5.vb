' Builds a plain-text shrinkage-and-temperature report for a set of reinforcement locations and
' decides whether all of them pass. For each location, the function reads bar data from the
' reinforcement table and gets the required area from ConcreteDesign.GetShrinkAndTempReinf. It
' works out a maximum spacing from member thickness, then compares both required values against
' the provided ones. Every location repeats the same pattern and writes into three shared locals:
' the report text, the non-compliance log and the overall adequacy flag. Which locations are
' checked depends on the cell count and on whether the fill depth is zero, and the three results
' are returned together in a new cls_DesignCheck.
Partial Module DesignCheck

#Region " FUNCTION GetShrinkAndTempDesignCheck() "
    ''' <summary>
    ''' Runs every applicable location check in a fixed order and returns a cls_DesignCheck whose
    ''' report lists the locations in that same order. The inputs are only read. All three arguments
    ''' are dereferenced without any null test, so each must be supplied. Bar spacings and
    ''' thicknesses are treated as inches and areas as square inches, as the report labels show.
    ''' </summary>
    Public Function GetShrinkAndTempDesignCheck(ByVal MyGeometry As cls_Geometry,
                                                ByVal MyMaterials As cls_Materials,
                                                ByVal MyReinfTable As cls_ReinfTable) As cls_DesignCheck

        ' Created only at the end, after every check has run, so it always carries the finished
        ' report, log and flag together.
        Dim DesignCheck As cls_DesignCheck
        ' Starts True and is only ever set to False, so a single failing location makes the whole
        ' design inadequate no matter how many others pass.
        Dim bIsDesignAdequate As Boolean = True
        Dim strReport As String
        ' Collects one line per failing location; a heading is put in front of it only after all
        ' checks have run, and only when something failed.
        Dim strNonCompliantLog As String = ""
        ' Reused by every location; each block overwrites it before reading it, so no value
        ' carries over from the previous location.
        Dim dblAsReqd As Double
        ' Upper limit on bar spacing for the current location, recomputed in each block from the
        ' thickness that block uses.
        Dim dblMaxProvSpacing As Double
        ' Per-location pass flag. Each block sets it from the area test first, and the spacing
        ' test can only turn it False. The area branch must therefore stay first, or a stale value
        ' from the previous location would leak into this one.
        Dim bSatisfied As Boolean

        ' The report opens with a three-line banner and a blank line before any location section.
        strReport = "******************************************************************" + vbNewLine
        strReport += "*** Check Shrinkage and Temperature Reinforcement Requirements ***" + vbNewLine
        strReport += "******************************************************************" + vbNewLine + vbNewLine

        ' Holds the table entry for the location being checked; it is reassigned at the top of
        ' each block.
        Dim MyReinfData As str_ReinfData

        ' Bottom transverse slab bars (k1) are always checked, whatever the cell count or fill
        ' depth.
        MyReinfData = MyReinfTable.k1
        strReport += "--> Check transverse reinforcing in bottom of slab (k1)." + vbNewLine
        strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                      MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine

        ' Slab checks use the structural thickness (slab thickness less integral wearing surface)
        ' together with the cell span. The same pair feeds every slab location (k1, k2, k6, e1,
        ' e2), so they all get the same required area.
        dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick,
                                          MyGeometry.dblCellSpan, MyMaterials)
        ' The spacing limit is three times the net thickness, capped at 18. For example, a 9 in.
        ' slab with a 0.5 in. wearing surface gives 8.5 × 3 = 25.5, so the limit is 18, while a 5
        ' in. net slab gives 15.
        dblMaxProvSpacing = Math.Min((MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick) * 3, 18)
        ' An area exactly equal to the requirement passes. The comparison uses full precision
        ' while the report prints three decimals, so both printed figures can look identical on a
        ' line that reports "<".
        If dblAsReqd <= MyReinfData.dblAsProv Then
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = True
        Else
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = False
        End If
        ' A spacing equal to the limit passes. Failing here clears the pass flag even when the
        ' area test passed.
        If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
        Else
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            bSatisfied = False
        End If
        ' The location's verdict line, and on failure its log entry and the overall flag, are all
        ' driven by the combined pass flag.
        If bSatisfied Then
            strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
        Else
            strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
            ' Log entries name only the location, not which of the two tests failed; the figures
            ' are in the report.
            strNonCompliantLog += "k1 size and/or spacing does not meet S&T requirements." + vbNewLine
            bIsDesignAdequate = False
        End If

        ' Top transverse floor bars (m1) are always checked.
        MyReinfData = MyReinfTable.m1
        strReport += "--> Check transverse reinforcing in top of floor (m1)." + vbNewLine
        strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                      MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine
        ' Floor checks use floor thickness less mud mat thickness with the cell span, the same
        ' pair used later for f1.
        dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick,
                                          MyGeometry.dblCellSpan, MyMaterials)
        ' Same three-times-thickness rule capped at 18, applied to the net floor thickness. For
        ' example, a 12 in. floor with a 3 in. mud mat gives 27, so the limit is 18.
        dblMaxProvSpacing = Math.Min((MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick) * 3, 18)
        If dblAsReqd <= MyReinfData.dblAsProv Then
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = True
        Else
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = False
        End If
        If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
        Else
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            bSatisfied = False
        End If
        If bSatisfied Then
            strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
        Else
            strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
            strNonCompliantLog += "m1 size and/or spacing does not meet S&T requirements." + vbNewLine
            bIsDesignAdequate = False
        End If

        ' Vertical inside-face bars of the exterior walls (a1) are always checked. Their spacing
        ' is used as stored, without doubling.
        MyReinfData = MyReinfTable.a1
        strReport += "--> Check vertical reinforcing in inside face of exterior walls (a1)." + vbNewLine
        strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                      MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine
        ' Wall checks pass the cell height instead of the cell span as the second argument.
        dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblExtWallThick,
                                          MyGeometry.dblCellHeight, MyMaterials)
        ' Walls thicker than 18 get a fixed limit of 12; otherwise the slab rule applies. An 18
        ' in. wall gives min(54, 18) = 18, an 18.5 in. wall gives 12, and an 8 in. wall gives
        ' min(24, 18) = 18.
        If MyGeometry.dblExtWallThick > 18 Then
            dblMaxProvSpacing = 12
        Else
            dblMaxProvSpacing = Math.Min(MyGeometry.dblExtWallThick * 3, 18)
        End If
        If dblAsReqd <= MyReinfData.dblAsProv Then
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = True
        Else
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = False
        End If
        If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
        Else
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            bSatisfied = False
        End If
        If bSatisfied Then
            strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
        Else
            strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
            strNonCompliantLog += "a1 size and/or spacing does not meet S&T requirements." + vbNewLine
            bIsDesignAdequate = False
        End If

        ' Interior-wall checks run only for two or three cells; any other cell count, including
        ' one, skips them.
        If MyGeometry.iNoOfCells = 2 OrElse MyGeometry.iNoOfCells = 3 Then
            MyReinfData = MyReinfTable.a2
            strReport += "--> Check vertical reinforcing for interior walls (a2)." + vbNewLine
            ' For a2 the report shows twice the stored spacing, and that doubled value is what
            ' gets tested below. A stored 6 in. prints, and is checked, as 12.0 in.
            strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                          (MyReinfData.dblSpacing * 2).ToString("0.0") + " in.") + vbNewLine
            ' Uses the interior wall thickness with the cell height, so the required area differs
            ' from a1 only when the two wall thicknesses differ.
            dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblIntWallThick,
                                              MyGeometry.dblCellHeight, MyMaterials)
            If MyGeometry.dblIntWallThick > 18 Then
                dblMaxProvSpacing = 12
            Else
                dblMaxProvSpacing = Math.Min(MyGeometry.dblIntWallThick * 3, 18)
            End If
            ' The area test uses dblAsProv as stored, not doubled, while the spacing test uses the
            ' doubled spacing.
            If dblAsReqd <= MyReinfData.dblAsProv Then
                strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                              "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                bSatisfied = True
            Else
                strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                              "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                bSatisfied = False
            End If
            ' Compares the doubled spacing with the limit. For example, in a 10 in. interior wall
            ' the limit is min(30, 18) = 18. A stored 9 in. gives 18, which passes, while a stored
            ' 10 in. gives 20, which fails.
            If MyReinfData.dblSpacing * 2 <= dblMaxProvSpacing Then
                strReport += ("Prov. Spacing = " + (MyReinfData.dblSpacing * 2).ToString("0.0") + " in. <= " +
                              "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            Else
                strReport += ("Prov. Spacing = " + (MyReinfData.dblSpacing * 2).ToString("0.0") + " in. > " +
                              "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                bSatisfied = False
            End If
            If bSatisfied Then
                strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
            Else
                strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
                strNonCompliantLog += "a2 size and/or spacing does not meet S&T requirements." + vbNewLine
                bIsDesignAdequate = False
            End If
        End If

        ' Top-of-slab checks (k2 or k6 here, e2 later) run only when the fill depth is exactly
        ' zero. Any nonzero value, however small, skips them.
        If MyGeometry.dblFillDepth = 0 Then
            ' Picks which top-slab bar is checked by cell count; counts other than 1, 2 or 3 check
            ' neither bar.
            Select Case MyGeometry.iNoOfCells
                Case 1
                    ' Single-cell boxes use k2. Apart from the table entry and log label, the
                    ' computation matches k1.
                    MyReinfData = MyReinfTable.k2
                    strReport += "--> Check transverse reinforcing in top of slab (k2)." + vbNewLine
                    strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                                  MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine
                    dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick,
                                                      MyGeometry.dblCellSpan, MyMaterials)
                    dblMaxProvSpacing = Math.Min((MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick) * 3, 18)
                    If dblAsReqd <= MyReinfData.dblAsProv Then
                        strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                                      "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                        bSatisfied = True
                    Else
                        strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                                      "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                        bSatisfied = False
                    End If
                    If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
                        strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                                      "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                    Else
                        strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                                      "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                        bSatisfied = False
                    End If
                    If bSatisfied Then
                        strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
                    Else
                        strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
                        strNonCompliantLog += "k2 size and/or spacing does not meet S&T requirements." + vbNewLine
                        bIsDesignAdequate = False
                    End If
                Case 2, 3
                    ' Two- and three-cell boxes use k6, with the same slab thickness, span and
                    ' spacing rule as k2.
                    MyReinfData = MyReinfTable.k6
                    strReport += "--> Check transverse reinforcing in top of slab (k6)." + vbNewLine
                    strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                                  MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine
                    dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick,
                                                      MyGeometry.dblCellSpan, MyMaterials)
                    dblMaxProvSpacing = Math.Min((MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick) * 3, 18)
                    If dblAsReqd <= MyReinfData.dblAsProv Then
                        strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                                      "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                        bSatisfied = True
                    Else
                        strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                                      "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                        bSatisfied = False
                    End If
                    If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
                        strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                                      "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                    Else
                        strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                                      "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                        bSatisfied = False
                    End If
                    If bSatisfied Then
                        strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
                    Else
                        strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
                        strNonCompliantLog += "k6 size and/or spacing does not meet S&T requirements." + vbNewLine
                        bIsDesignAdequate = False
                    End If
            End Select
        End If

        ' Longitudinal bottom slab bars (e1) are always checked. They use the same required area
        ' and limit as k1, so only the provided bar data differs.
        MyReinfData = MyReinfTable.e1
        strReport += "--> Check longitudinal reinforcing in bottom of slab (e1)." + vbNewLine
        strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                      MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine

        dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick,
                                          MyGeometry.dblCellSpan, MyMaterials)
        dblMaxProvSpacing = Math.Min((MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick) * 3, 18)
        If dblAsReqd <= MyReinfData.dblAsProv Then
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = True
        Else
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = False
        End If
        If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
        Else
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            bSatisfied = False
        End If
        If bSatisfied Then
            strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
        Else
            strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
            strNonCompliantLog += "e1 size and/or spacing does not meet S&T requirements." + vbNewLine
            bIsDesignAdequate = False
        End If

        ' Longitudinal top floor bars (f1) are always checked, with the same required area and
        ' limit as m1.
        MyReinfData = MyReinfTable.f1
        strReport += "--> Check longitudinal reinforcing in top of floor (f1)." + vbNewLine
        strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                      MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine
        dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick,
                                          MyGeometry.dblCellSpan, MyMaterials)
        dblMaxProvSpacing = Math.Min((MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick) * 3, 18)
        If dblAsReqd <= MyReinfData.dblAsProv Then
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = True
        Else
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = False
        End If
        If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
        Else
            strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            bSatisfied = False
        End If
        If bSatisfied Then
            strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
        Else
            strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
            strNonCompliantLog += "f1 size and/or spacing does not meet S&T requirements." + vbNewLine
            bIsDesignAdequate = False
        End If

        ' Horizontal exterior-wall bars (b1) are always checked. Unlike a1, their spacing is
        ' doubled both in the printed line and in the test.
        MyReinfData = MyReinfTable.b1
        strReport += "--> Check horizontal reinforcing in inside face of exterior walls (b1)." + vbNewLine
        strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                      (MyReinfData.dblSpacing * 2).ToString("0.0") + " in.") + vbNewLine
        ' Same thickness and height as a1, so the required area equals a1's and only the provided
        ' area and spacing decide the outcome.
        dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblExtWallThick, MyGeometry.dblCellHeight, MyMaterials)
        ' Same wall limit rule as a1: 12 for walls thicker than 18, otherwise three times the
        ' thickness capped at 18.
        If MyGeometry.dblExtWallThick > 18 Then
            dblMaxProvSpacing = 12
        Else
            dblMaxProvSpacing = Math.Min(MyGeometry.dblExtWallThick * 3, 18)
        End If
        If dblAsReqd <= MyReinfData.dblAsProv Then
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = True
        Else
            strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                          "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
            bSatisfied = False
        End If
        ' The doubled spacing is tested. For a 12 in. wall the limit is 18, so a stored 9 in.
        ' passes at 18 and a stored 9.5 in. fails at 19.
        If MyReinfData.dblSpacing * 2 <= dblMaxProvSpacing Then
            strReport += ("Prov. Spacing = " + (MyReinfData.dblSpacing * 2).ToString("0.0") + " in. <= " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
        Else
            strReport += ("Prov. Spacing = " + (MyReinfData.dblSpacing * 2).ToString("0.0") + " in. > " +
                          "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            bSatisfied = False
        End If
        If bSatisfied Then
            strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
        Else
            strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
            strNonCompliantLog += "b1 size and/or spacing does not meet S&T requirements." + vbNewLine
            bIsDesignAdequate = False
        End If

        ' Interior horizontal bars (b2) follow the same two-or-three-cell rule as a2. Here it is
        ' written as a Select Case with no other branch, so other counts fall through without a
        ' check.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                MyReinfData = MyReinfTable.b2
                strReport += "--> Check horizontal reinforcing for interior walls (b2)." + vbNewLine
                strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                              (MyReinfData.dblSpacing * 2).ToString("0.0") + " in.") + vbNewLine
                ' Interior wall thickness and cell height again, giving the same required area as
                ' a2.
                dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblIntWallThick, MyGeometry.dblCellHeight, MyMaterials)
                If MyGeometry.dblIntWallThick > 18 Then
                    dblMaxProvSpacing = 12
                Else
                    dblMaxProvSpacing = Math.Min(MyGeometry.dblIntWallThick * 3, 18)
                End If
                If dblAsReqd <= MyReinfData.dblAsProv Then
                    strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                                  "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                    bSatisfied = True
                Else
                    strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                                  "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                    bSatisfied = False
                End If
                ' The doubled spacing is tested here in the same way as for a2 and b1.
                If MyReinfData.dblSpacing * 2 <= dblMaxProvSpacing Then
                    strReport += ("Prov. Spacing = " + (MyReinfData.dblSpacing * 2).ToString("0.0") + " in. <= " +
                                  "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                Else
                    strReport += ("Prov. Spacing = " + (MyReinfData.dblSpacing * 2).ToString("0.0") + " in. > " +
                                  "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                    bSatisfied = False
                End If
                If bSatisfied Then
                    strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
                Else
                    strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
                    strNonCompliantLog += "b2 size and/or spacing does not meet S&T requirements." + vbNewLine
                    bIsDesignAdequate = False
                End If
        End Select

        ' Longitudinal top slab bars (e2) use the same zero-fill condition as k2 and k6, but are
        ' checked for any cell count.
        If MyGeometry.dblFillDepth = 0 Then
            MyReinfData = MyReinfTable.e2
            strReport += "--> Check longitudinal reinforcing in top of slab (e2)." + vbNewLine
            strReport += ("Provided reinforcing is #" + MyReinfData.iBarSize.ToString + " @ " +
                          MyReinfData.dblSpacing.ToString("0.0") + " in.") + vbNewLine
            dblAsReqd = ConcreteDesign.GetShrinkAndTempReinf(MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick,
                                              MyGeometry.dblCellSpan, MyMaterials)
            ' Same net slab thickness and capped limit as every other slab location.
            dblMaxProvSpacing = Math.Min((MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick) * 3, 18)
            If dblAsReqd <= MyReinfData.dblAsProv Then
                strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 >= " +
                              "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                bSatisfied = True
            Else
                strReport += ("As Prov. = " + MyReinfData.dblAsProv.ToString("0.000") + " in^2 < " +
                              "As Reqd. = " + dblAsReqd.ToString("0.000") + " in^2") + vbNewLine
                bSatisfied = False
            End If
            If MyReinfData.dblSpacing <= dblMaxProvSpacing Then
                strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. <= " +
                              "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
            Else
                strReport += ("Prov. Spacing = " + MyReinfData.dblSpacing.ToString("0.0") + " in. > " +
                              "Reqd. Spacing = " + dblMaxProvSpacing.ToString("0.0") + "in.") + vbNewLine
                bSatisfied = False
            End If
            If bSatisfied Then
                strReport += "<< Shrinkage and temperature reinforcing requirements are satisfied. >>" + vbNewLine + vbNewLine
            Else
                strReport += "<< Shrinkage and temperature reinforcing requirements ARE NOT satisfied. >>" + vbNewLine + vbNewLine
                strNonCompliantLog += "e2 size and/or spacing does not meet S&T requirements." + vbNewLine
                bIsDesignAdequate = False
            End If
        End If

        ' The heading is added only when a location failed, so a fully adequate design returns a
        ' log with no heading and no entries added.
        If Not bIsDesignAdequate Then
            strNonCompliantLog = "*** Shrinkage and Temperature Reinforcement Requirements ***" + vbNewLine +
                                  strNonCompliantLog + vbNewLine
        End If

        ' All three results are copied into a new cls_DesignCheck; nothing else on it is set here.
        DesignCheck = New cls_DesignCheck()
        DesignCheck.strReport = strReport
        DesignCheck.strNonCompliantLog = strNonCompliantLog
        DesignCheck.bIsDesignAdequate = bIsDesignAdequate

        ' The object is returned whether or not the design passed, so callers must read
        ' bIsDesignAdequate to know the outcome.
        Return DesignCheck

    End Function
#End Region

End Module
