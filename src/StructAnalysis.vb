' Models a one-, two- or three-cell box culvert section as a plane frame and solves it by the
' direct stiffness method. GetStructureGeometry turns culvert dimensions into per-member lengths,
' areas, second moments, angles, node pairs and restraint codes. All of these are indexed top
' members first, then walls, then floor members. GetJointStiffnessMatrix assembles joint stiffness
' from those arrays. GetSectionForces then runs GetFixedEndActions and GetMemberEndForces on that
' stiffness and reports forces at eleven stations per member, so the geometry and then the
' stiffness must be built before it is called. GetXSArea separately totals slab, wall and floor
' concrete areas.
Imports System.Math

Module StructAnalysis

#Region "Structural Geometry and Calculations"
    ''' <summary>
    ''' Fills a cls_StructAnalysis for the frame model using only dimensions, never loads, so one
    ''' result can serve every later step. Members are numbered top members first, then walls in
    ''' node order, then floor members, and every per-member array uses that index. An iNoOfCells
    ''' outside 1 to 3 matches no Case, so both counts stay 0 and every array stays zero-filled.
    ''' </summary>
    Public Function GetStructureGeometry(ByVal CulvGeometry As IxtaVan.cls_Geometry) As IxtaVan.cls_StructAnalysis
        ' Equals π. It is used only for the -PI/2 angle that marks the vertical wall members.
        Dim PI As Double = 4 * Atan(1)
        Dim iNoOfCells As Integer = CulvGeometry.iNoOfCells
        Dim Span As Double = CulvGeometry.dblCellSpan
        Dim ExtWallThick As Double = CulvGeometry.dblExtWallThick
        Dim dblFloorThick As Double = CulvGeometry.dblFloorThick
        Dim dblMudMatThick As Double = CulvGeometry.dblMudMatThick
        Dim dblTroughHeight As Double = CulvGeometry.dblTroughHeight
        Dim dblCellHeight As Double = CulvGeometry.dblCellHeight
        Dim dblSlabThick As Double = CulvGeometry.dblSlabThick
        Dim dblIntegralWearThick As Double = CulvGeometry.dblIntegralWearThick
        Dim dblIntWallThick As Double = CulvGeometry.dblIntWallThick

        'Member related arrays and calculations
        Dim dblMembLength(9) As Double
        ' Each member array has ten slots (indices 0 to 9), the member count of the three-cell
        ' model. Smaller models set their unused slots to zero explicitly. iNodes holds a start
        ' node and an end node for each member.
        Dim dblMembArea(9) As Double
        Dim dblMembMomentI(9) As Double
        Dim iNoOfMembers As Integer
        Dim iNoOfNodes As Integer
        Dim iNodes(9, 1) As Integer
        Dim dblTheta(9) As Double
        ' Three entries per node (index node*3 + 0, 1, 2) for eight nodes, the three-cell node
        ' count. The stiffness and solve routines read only the first iNoOfNodes*3 entries.
        Dim iDOF(23) As Integer

        ' Counts follow from the layout: n cells give n top members, n+1 walls and n floor members
        ' (3n+1 members), and 2(n+1) nodes. For example, 2 cells give 7 members and 6 nodes.
        Select Case iNoOfCells
            Case 1
                iNoOfMembers = 4
                iNoOfNodes = 4
            Case 2
                iNoOfMembers = 7
                iNoOfNodes = 6
            Case 3
                iNoOfMembers = 10
                iNoOfNodes = 8
        End Select

        ' Initial to final
        ' 1) Get member lengths as per standards ... AS = TO
        '    TO wall lengths are c/l to c/l ... thus span + two(0.5)*wall thickness
        Select Case iNoOfCells
            Case 1
                'External walls connect to roof and floor at point of center of thickness
                '   or middle of wall. External walls then have length = ClToCl = Span + 2 (0.5*Wall)
                'Roof/Floor/Slab and Troughs have length equal to the mid point of Haunch/Trough-Wall
                '   junction extended by half the slab or trough thickness
                dblMembLength(0) = Span + ExtWallThick
                ' Wall length is measured between the mid-depths of floor and slab, using the
                ' thicknesses left after removing mud mat and integral wear. Example: floor 1.0,
                ' mud mat 0.2, trough 0.5, cell 6.0, slab 1.0 and wear 0.2 give 0.4 + 0.5 + 6.0 +
                ' 0.4 = 7.3.
                dblMembLength(1) = 0.5 * (dblFloorThick - dblMudMatThick) + dblTroughHeight + dblCellHeight + 0.5 * (dblSlabThick - dblIntegralWearThick)
                dblMembLength(2) = dblMembLength(1)
                dblMembLength(3) = dblMembLength(0)
                'No members
                dblMembLength(4) = 0
                dblMembLength(5) = 0
                dblMembLength(6) = 0
                dblMembLength(7) = 0
                dblMembLength(8) = 0
                dblMembLength(9) = 0
            Case 2
                'Internal walls connect to roof and floor at point of center of thickness
                '   or middle of wall. Internal walls have length = ClToCl = Span + 2 (0.5*Wall)
                'Roof/Floor/Slab and Troughs have length equal to the mid point of Haunch/Trough-Wall
                '   junction extended by half the slab or trough thickness
                dblMembLength(0) = Span + 0.5 * (ExtWallThick + dblIntWallThick)
                ' An end-cell top or floor member runs from the external wall centreline to the
                ' internal wall centreline, so it gains half of each thickness. Span 10 with
                ' external 1.0 and internal 0.8 gives 10.9 for members 0, 1, 5 and 6.
                dblMembLength(1) = dblMembLength(0)
                dblMembLength(2) = 0.5 * (dblFloorThick - dblMudMatThick) + dblTroughHeight + dblCellHeight + 0.5 * (dblSlabThick - dblIntegralWearThick)
                dblMembLength(3) = dblMembLength(2)
                dblMembLength(4) = dblMembLength(2)
                dblMembLength(5) = dblMembLength(0)
                dblMembLength(6) = dblMembLength(0)
                'No members
                dblMembLength(7) = 0
                dblMembLength(8) = 0
                dblMembLength(9) = 0
            Case 3
                'Internal walls connect to roof and floor at point of center of thickness
                '   or middle of wall. Internal walls have length = ClToCl = Span + 2 (0.5*Wall)
                'Roof/Floor/Slab and Troughs have length equal to the mid point of Haunch/Trough-Wall
                '   junction extended by half the slab or trough thickness
                dblMembLength(0) = Span + 0.5 * (ExtWallThick + dblIntWallThick)
                ' The middle cell sits between two internal walls, so its top and floor members (1
                ' and 8) gain a full internal thickness: span 10 with internal 0.8 gives 10.8. The
                ' outer members 0, 2, 7 and 9 keep the mixed half-thickness sum.
                dblMembLength(1) = Span + dblIntWallThick
                dblMembLength(2) = dblMembLength(0)
                ' All four walls, members 3 to 6, share one height, worked out as in the
                ' single-cell case.
                dblMembLength(3) = 0.5 * (dblFloorThick - dblMudMatThick) + dblTroughHeight + dblCellHeight + 0.5 * (dblSlabThick - dblIntegralWearThick)
                dblMembLength(4) = dblMembLength(3)
                dblMembLength(5) = dblMembLength(3)
                dblMembLength(6) = dblMembLength(3)
                dblMembLength(7) = dblMembLength(0)
                dblMembLength(8) = dblMembLength(1)
                dblMembLength(9) = dblMembLength(0)
        End Select

        'Member Areas
        'NB: Haunches and troughs are ignored in area calculations. Depth is assumed entirely for
        '    resistance of bending.
        Select Case iNoOfCells
            Case 1
                'Roof/Floor/Slab have areas given by slab thickness less integral wear
                'All given per unit width (i.e. *12)
                dblMembArea(0) = 12 * (dblSlabThick - dblIntegralWearThick)
                ' In single-cell order member 0 is the top slab, 1 and 2 are the walls and 3 is
                ' the floor, matching the node pairs set below. Slab thickness 1.0 with wear 0.2
                ' gives area 9.6.
                dblMembArea(1) = 12 * ExtWallThick
                dblMembArea(2) = dblMembArea(1)
                dblMembArea(3) = 12 * (dblFloorThick - dblMudMatThick)
                'No members
                dblMembArea(4) = 0
                dblMembArea(5) = 0
                dblMembArea(6) = 0
                dblMembArea(7) = 0
                dblMembArea(8) = 0
                dblMembArea(9) = 0
            Case 2
                'Roof/Floor/Slab have areas given by slab/floor thickness less integral wear
                'All given per unit width (i.e. *12)
                dblMembArea(0) = 12 * (dblSlabThick - dblIntegralWearThick)
                dblMembArea(1) = dblMembArea(0)
                dblMembArea(2) = 12 * ExtWallThick
                ' Only the middle wall, member 3, uses the internal wall thickness; members 2 and
                ' 4 are the external walls.
                dblMembArea(3) = 12 * dblIntWallThick
                dblMembArea(4) = dblMembArea(2)
                dblMembArea(5) = 12 * (dblFloorThick - dblMudMatThick)
                dblMembArea(6) = dblMembArea(5)
                'No members
                dblMembArea(7) = 0
                dblMembArea(8) = 0
                dblMembArea(9) = 0
            Case 3
                'Area values set based on slab/floor thickness less integral wear
                'All given per unit width (i.e. *12)
                dblMembArea(0) = 12 * (dblSlabThick - dblIntegralWearThick)
                dblMembArea(1) = dblMembArea(0)
                dblMembArea(2) = dblMembArea(0)
                dblMembArea(3) = 12 * ExtWallThick
                ' Members 4 and 5 are the two internal walls; members 3 and 6 are the external
                ' walls.
                dblMembArea(4) = 12 * dblIntWallThick
                dblMembArea(5) = dblMembArea(4)
                dblMembArea(6) = dblMembArea(3)
                dblMembArea(7) = 12 * (dblFloorThick - dblMudMatThick)
                dblMembArea(8) = dblMembArea(7)
                dblMembArea(9) = dblMembArea(7)
        End Select

        'Member second moment of area
        Select Case iNoOfCells
            Case 1
                'NOTE: NB: Haunches and troughs are ignored in I calculations. Depth is assumed entirely for
                '    resistance of bending.
                dblMembMomentI(0) = (dblSlabThick - dblIntegralWearThick) ^ 3
                ' Thickness cubed equals the rectangle formula width × depth³ / 12 with width 12,
                ' the same strip width used for the areas. A wall of thickness 1.0 therefore gets
                ' I = 1.0 and area 12, so axial and bending stiffness refer to one strip.
                dblMembMomentI(1) = ExtWallThick ^ 3
                dblMembMomentI(2) = dblMembMomentI(1)
                dblMembMomentI(3) = (dblFloorThick - dblMudMatThick) ^ 3
                'No members
                dblMembMomentI(4) = 0
                dblMembMomentI(5) = 0
                dblMembMomentI(6) = 0
                dblMembMomentI(7) = 0
                dblMembMomentI(8) = 0
                dblMembMomentI(9) = 0
            Case 2
                'NOTE: NB: Haunches and troughs are ignored in I calculations. Depth is assumed entirely for
                '    resistance of bending.
                dblMembMomentI(0) = (dblSlabThick - dblIntegralWearThick) ^ 3
                dblMembMomentI(1) = dblMembMomentI(0)
                dblMembMomentI(2) = ExtWallThick ^ 3
                dblMembMomentI(3) = dblIntWallThick ^ 3
                dblMembMomentI(4) = dblMembMomentI(2)
                dblMembMomentI(5) = (dblFloorThick - dblMudMatThick) ^ 3
                dblMembMomentI(6) = dblMembMomentI(5)
                'No members
                dblMembMomentI(7) = 0
                dblMembMomentI(8) = 0
                dblMembMomentI(9) = 0
            Case 3
                'NOTE: NB: Haunches and troughs are ignored in I calculations. Depth is assumed entirely for
                '    resistance of bending.
                dblMembMomentI(0) = (dblSlabThick - dblIntegralWearThick) ^ 3
                dblMembMomentI(1) = dblMembMomentI(0)
                dblMembMomentI(2) = dblMembMomentI(0)
                dblMembMomentI(3) = ExtWallThick ^ 3
                dblMembMomentI(4) = dblIntWallThick ^ 3
                dblMembMomentI(5) = dblMembMomentI(4)
                dblMembMomentI(6) = dblMembMomentI(3)
                dblMembMomentI(7) = (dblFloorThick - dblMudMatThick) ^ 3
                dblMembMomentI(8) = dblMembMomentI(7)
                dblMembMomentI(9) = dblMembMomentI(7)
        End Select

        'member angles
        Select Case iNoOfCells
            Case 1
                ' Angle 0 means the member runs along global x from its start node to its end
                ' node. At -PI/2 the transform maps local x onto negative global y, so each wall,
                ' running from a top node to a floor node, points along negative y. These angles
                ' feed the transform matrices in GetJointStiffnessMatrix.
                dblTheta(0) = 0
                dblTheta(1) = -PI / 2
                dblTheta(2) = -PI / 2
                dblTheta(3) = 0
                'No members
                dblTheta(4) = 0
                dblTheta(5) = 0
                dblTheta(6) = 0
                dblTheta(7) = 0
                dblTheta(8) = 0
                dblTheta(9) = 0
            Case 2
                dblTheta(0) = 0
                dblTheta(1) = 0
                dblTheta(2) = -PI / 2
                dblTheta(3) = -PI / 2
                dblTheta(4) = -PI / 2
                dblTheta(5) = 0
                dblTheta(6) = 0
                'No members
                dblTheta(7) = 0
                dblTheta(8) = 0
                dblTheta(9) = 0
            Case 3
                dblTheta(0) = 0
                dblTheta(1) = 0
                dblTheta(2) = 0
                dblTheta(3) = -PI / 2
                dblTheta(4) = -PI / 2
                dblTheta(5) = -PI / 2
                dblTheta(6) = -PI / 2
                dblTheta(7) = 0
                dblTheta(8) = 0
                dblTheta(9) = 0
        End Select

        ' Member node numbers
        Select Case iNoOfCells
            Case 1
                ' Single-cell nodes are 0 and 1 at the top and 2 and 3 at the floor. Member 0
                ' joins the top nodes, members 1 and 2 run from each top node to the floor node
                ' below it, and member 3 joins the floor nodes. Column 0 is the start node and
                ' column 1 the end node; this fixes the local axis direction and which end a wall
                ' hinge releases.
                iNodes(0, 0) = 0
                iNodes(0, 1) = 1
                iNodes(1, 0) = 0
                iNodes(1, 1) = 2
                iNodes(2, 0) = 1
                iNodes(2, 1) = 3
                iNodes(3, 0) = 2
                iNodes(3, 1) = 3
            Case 2
                ' Two-cell nodes are 0 to 2 across the top and 3 to 5 across the floor. Each wall
                ' joins top node k to floor node k+3.
                iNodes(0, 0) = 0
                iNodes(0, 1) = 1
                iNodes(1, 0) = 1
                iNodes(1, 1) = 2
                iNodes(2, 0) = 0
                iNodes(2, 1) = 3
                iNodes(3, 0) = 1
                iNodes(3, 1) = 4
                iNodes(4, 0) = 2
                iNodes(4, 1) = 5
                iNodes(5, 0) = 3
                iNodes(5, 1) = 4
                iNodes(6, 0) = 4
                iNodes(6, 1) = 5
            Case 3
                ' Three-cell nodes are 0 to 3 across the top and 4 to 7 across the floor. Each
                ' wall joins top node k to floor node k+4, and members 7 to 9 chain the floor
                ' nodes in order.
                iNodes(0, 0) = 0
                iNodes(0, 1) = 1
                iNodes(1, 0) = 1
                iNodes(1, 1) = 2
                iNodes(2, 0) = 2
                iNodes(2, 1) = 3
                iNodes(3, 0) = 0
                iNodes(3, 1) = 4
                iNodes(4, 0) = 1
                iNodes(4, 1) = 5
                iNodes(5, 0) = 2
                iNodes(5, 1) = 6
                iNodes(6, 0) = 3
                iNodes(6, 1) = 7
                iNodes(7, 0) = 4
                iNodes(7, 1) = 5
                iNodes(8, 0) = 5
                iNodes(8, 1) = 6
                iNodes(9, 0) = 6
                iNodes(9, 1) = 7
        End Select

        'Degrees of Freedom
        '   Defined as node#, degree, global code#
        '   Code:   0 = free
        '           1 = restrained
        Select Case iNoOfCells
            Case 1
                ' Entry node*3 + d is degree d of that node: 0 and 1 are the global x and y
                ' translations used by the transform matrices, and 2 is rotation. Only floor nodes
                ' are restrained here. The solve depends on free entries keeping their increasing
                ' index order.
                iDOF(0) = 0
                iDOF(1) = 0
                iDOF(2) = 0
                iDOF(3) = 0
                iDOF(4) = 0
                iDOF(5) = 0
                iDOF(6) = 0
                ' Restrained entries are 7 (node 2, y), 9 and 10 (node 3, x and y). Each floor
                ' node is held in y and the last one also in x, leaving 9 free of 12. Entries 12
                ' to 23 belong to no node in this model.
                iDOF(7) = 1
                iDOF(8) = 0
                iDOF(9) = 1
                iDOF(10) = 1
                iDOF(11) = 0
                iDOF(12) = 0
                iDOF(13) = 0
                iDOF(14) = 0
                iDOF(15) = 0
                iDOF(16) = 0
                iDOF(17) = 0
                iDOF(18) = 0
                iDOF(19) = 0
                iDOF(20) = 0
                iDOF(21) = 0
                iDOF(22) = 0
                iDOF(23) = 0
            Case 2
                iDOF(0) = 0
                iDOF(1) = 0
                iDOF(2) = 0
                iDOF(3) = 0
                iDOF(4) = 0
                iDOF(5) = 0
                iDOF(6) = 0
                iDOF(7) = 0
                iDOF(8) = 0
                iDOF(9) = 0
                ' Restrained entries are 10, 13 and 16 (y at floor nodes 3, 4 and 5) and 15 (x at
                ' node 5), leaving 14 free of 18.
                iDOF(10) = 1
                iDOF(11) = 0
                iDOF(12) = 0
                iDOF(13) = 1
                iDOF(14) = 0
                iDOF(15) = 1
                iDOF(16) = 1
                iDOF(17) = 0
                iDOF(18) = 0
                iDOF(19) = 0
                iDOF(20) = 0
                iDOF(21) = 0
                iDOF(22) = 0
                iDOF(23) = 0
            Case 3
                iDOF(0) = 0
                iDOF(1) = 0
                iDOF(2) = 0
                iDOF(3) = 0
                iDOF(4) = 0
                iDOF(5) = 0
                iDOF(6) = 0
                iDOF(7) = 0
                iDOF(8) = 0
                iDOF(9) = 0
                iDOF(10) = 0
                iDOF(11) = 0
                iDOF(12) = 0
                ' Restrained entries are 13, 16, 19 and 22 (y at floor nodes 4 to 7) and 21 (x at
                ' node 7), leaving 19 free of 24.
                iDOF(13) = 1
                iDOF(14) = 0
                iDOF(15) = 0
                iDOF(16) = 1
                iDOF(17) = 0
                iDOF(18) = 0
                iDOF(19) = 1
                iDOF(20) = 0
                iDOF(21) = 1
                iDOF(22) = 1
                iDOF(23) = 0
        End Select

        'create the instance of the values to be returned and write values
        Dim StructAnalysis As New IxtaVan.cls_StructAnalysis
        ' The result refers to these local arrays. GetJointStiffnessMatrix, GetFixedEndActions and
        ' the solve read them by member and node index, so their numbering must not change
        ' independently.
        StructAnalysis.dblMembLength = dblMembLength
        StructAnalysis.dblMembArea = dblMembArea
        StructAnalysis.dblMembMomentI = dblMembMomentI
        StructAnalysis.iNoOfMembers = iNoOfMembers
        StructAnalysis.iNoOfNodes = iNoOfNodes
        StructAnalysis.dblTheta = dblTheta
        StructAnalysis.iNodes = iNodes
        StructAnalysis.iDOF = iDOF

        Return StructAnalysis

    End Function

    ''' <summary>
    ''' Totals concrete area separately for slab, walls and floor, independent of the frame model.
    ''' Each part starts as a gross rectangle plus haunch terms, less trough cut-outs. The fixed
    ''' constants below then move area between parts without changing the overall total.
    ''' </summary>
    Public Function GetXSArea(ByVal CulvGeometry As IxtaVan.cls_Geometry) As IxtaVan.cls_XSArea
        'A               is IxtaVan.cls_XSArea
        ' iNoOfCells     As Integer
        ' dblCellSpan    As Double
        ' dblCellHeight  As Double
        ' dblExtWallThick As Double
        ' dblSlabThick    As Double
        ' dblHaunch       As Double
        ' dblFloorExtension As Double
        ' dblFloorThick   As Double
        ' dblTroughHeight   As Double
        ' dblTroughLength   As Double
        ' dblTroughTaperLength As Double
        ' dblIntWallThick

        Dim iNoOfCells As Integer = CulvGeometry.iNoOfCells
        Dim Span As Double = CulvGeometry.dblCellSpan
        Dim Height As Double = CulvGeometry.dblCellHeight
        Dim ExtWallThick As Double = CulvGeometry.dblExtWallThick
        Dim SlabThick As Double = CulvGeometry.dblSlabThick
        Dim Haunch As Double = CulvGeometry.dblHaunch
        Dim dblFloorExtension As Double = CulvGeometry.dblFloorExtension
        Dim dblFloorThick As Double = CulvGeometry.dblFloorThick
        Dim dblTroughHeight As Double = CulvGeometry.dblTroughHeight
        Dim dblTroughLength As Double = CulvGeometry.dblTroughLength
        Dim dblTroughTaperLength As Double = CulvGeometry.dblTroughTaperLength
        Dim dblIntWallThick As Double = CulvGeometry.dblIntWallThick

        ' Define variables
        Dim dblAreaFloor As Double
        Dim dblAreaSlab As Double
        Dim dblAreaWalls As Double
        ' dblTroughArea1 or dblTroughArea2 is picked per wall by whether that wall is thicker than
        ' 10. dblTroughAreaReinf is multiplied by ExtWallThick. None of the three constants scales
        ' with any other input.
        Dim dblTroughArea2 As Double = 4.853
        Dim dblTroughArea1 As Double = 7.853
        Dim dblTroughAreaReinf As Double = 2.0

        Select Case iNoOfCells
            Case 1
                'Base the concrete section area is that of solid rectangle minus trough area
                dblAreaSlab = (Span + 2 * ExtWallThick) * SlabThick + 2 * Haunch * ExtWallThick + Haunch ^ 2 - dblTroughAreaReinf * ExtWallThick
                ' The slab is the full outside width times SlabThick, plus 2·Haunch·ExtWallThick
                ' and Haunch², less dblTroughAreaReinf·ExtWallThick, which the walls gain back
                ' here. Span 10, wall 8, slab 9 and haunch 6 give 234 + 96 + 36 − 16 = 350. The
                ' walls are two heights of Height − Haunch.
                dblAreaWalls = 2 * (Height - Haunch) * ExtWallThick + dblTroughAreaReinf * ExtWallThick
                ' The test is strict, so a wall exactly 10 thick takes dblTroughArea2. The amount
                ' added to the walls here is removed from the floor below under the same test. It
                ' therefore shifts area between walls and floor without changing their sum.
                If ExtWallThick > 10 Then
                    'Edited trough area... acknowledges tapered base of trough.
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea1
                Else
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea2
                End If
                ' The floor is the outside width, including both floor extensions, times floor
                ' plus trough depth. From this it removes the span less two trough lengths and two
                ' taper lengths, times trough height, plus one TroughHeight·TaperLength term. Span
                ' 10, trough length 2, taper 1 and trough height 0.5 remove 4 × 0.5 + 0.5 = 2.5
                ' per cell.
                dblAreaFloor = (Span + 2 * (ExtWallThick + dblFloorExtension)) * (dblFloorThick + dblTroughHeight) - (Span - 2 * dblTroughLength - 2 * dblTroughTaperLength) * dblTroughHeight _
                - dblTroughHeight * dblTroughTaperLength

                If ExtWallThick > 10 Then
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea1
                Else
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea2
                End If
            Case 2
                'Base the concrete section area is that of solid rectangle minus trough area
                dblAreaSlab = (2 * Span + 2 * ExtWallThick + dblIntWallThick) * SlabThick + Haunch * (2 * ExtWallThick + dblIntWallThick) + 2 * Haunch ^ 2 _
                    - dblTroughAreaReinf * ExtWallThick + dblTroughArea2
                ' The two-cell slab spans both cells and all three walls, with haunch terms on
                ' three wall thicknesses and 2·Haunch². It gains one dblTroughArea2 that the walls
                ' lose. Together with the dblTroughAreaReinf term, these exchanges cancel between
                ' slab and walls.
                dblAreaWalls = (Height - Haunch) * (2 * ExtWallThick + dblIntWallThick) + dblTroughAreaReinf * ExtWallThick - dblTroughArea2
                If ExtWallThick > 10 Then
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea1
                Else
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea2
                End If
                ' The single internal wall adds one trough constant to the walls, keyed on a
                ' strict > 10. The floor below loses the same constant under the same test.
                If dblIntWallThick > 10 Then
                    dblAreaWalls = dblAreaWalls + dblTroughArea1
                Else
                    dblAreaWalls = dblAreaWalls + dblTroughArea2
                End If

                ' Each of the two cells removes its own trough, hence the factor 2 on both trough
                ' terms. The width adds one internal wall thickness.
                dblAreaFloor = (2 * Span + 2 * (ExtWallThick + dblFloorExtension) + dblIntWallThick) * (dblFloorThick + dblTroughHeight) - _
                    2 * (Span - 2 * dblTroughLength - 2 * dblTroughTaperLength) * dblTroughHeight - 2 * dblTroughHeight * dblTroughTaperLength

                If ExtWallThick > 10 Then
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea1
                Else
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea2
                End If
                If dblIntWallThick > 10 Then
                    dblAreaFloor = dblAreaFloor - dblTroughArea1
                Else
                    dblAreaFloor = dblAreaFloor - dblTroughArea2
                End If
            Case 3
                'Base the concrete section area is that of solid rectangle minus trough area
                dblAreaSlab = (3 * Span + 2 * ExtWallThick + 2 * dblIntWallThick) * SlabThick + Haunch * (2 * ExtWallThick + 2 * dblIntWallThick) + 3 * Haunch ^ 2 - dblTroughAreaReinf * ExtWallThick + 2 * dblTroughArea2
                ' With three cells there are two internal walls and three haunch squares. The slab
                ' gains 2·dblTroughArea2 that the walls give up, so slab plus walls is unchanged
                ' by it.
                dblAreaWalls = (Height - Haunch) * (2 * ExtWallThick + 2 * dblIntWallThick) + dblTroughAreaReinf * ExtWallThick - 2 * dblTroughArea2

                If ExtWallThick > 10 Then
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea1
                Else
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea2
                End If
                If dblIntWallThick > 10 Then
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea1
                Else
                    dblAreaWalls = dblAreaWalls + 2 * dblTroughArea2
                End If

                ' Same floor rule with three troughs and two internal walls in the width. The
                ' internal-wall constants below come off twice, matching the two added to the
                ' walls.
                dblAreaFloor = (3 * Span + 2 * (ExtWallThick + dblFloorExtension) + 2 * dblIntWallThick) * (dblFloorThick + dblTroughHeight) - _
                    3 * (Span - 2 * dblTroughLength - 2 * dblTroughTaperLength) * dblTroughHeight - 3 * dblTroughHeight * dblTroughTaperLength

                If ExtWallThick > 10 Then
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea1
                Else
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea2
                End If
                If dblIntWallThick > 10 Then
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea1
                Else
                    dblAreaFloor = dblAreaFloor - 2 * dblTroughArea2
                End If
        End Select

        'Cross sectional area class for return
        Dim XSArea As New cls_XSArea

        XSArea.dblAreaFloor = dblAreaFloor
        XSArea.dblAreaSlab = dblAreaSlab
        XSArea.dblAreaWalls = dblAreaWalls

        Return XSArea

    End Function

    ''' <summary>
    ''' Sums the fixed-end actions of every member over all of its loads. Each load array is indexed
    ''' (member, load slot, field). Point loads hold magnitude and position as a fraction of length.
    ''' Distributed transverse loads hold start intensity, start fraction, end intensity and end
    ''' fraction. Axial loads hold intensity, start fraction and end fraction. Every slot of a
    ''' member is summed, so an unused slot must carry zero magnitude.
    ''' </summary>
    Public Function GetFixedEndActions(ByVal dblDistribTransLoads(,,) As Double, ByVal dblDistribAxialLoads(,,) As Double, _
                                       ByVal dblPointTransLoads(,,) As Double, ByVal CulvOptions As IxtaVan.cls_CulvOptions, _
                                       ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis) As IxtaVan.cls_rtrnGetFixedEndActions

        'member fixed end forces required for load conditions
        'Force = base unit * base unit value
        'Base unit are "SF" = kN and "uniformly distributed"= kN/m

        Dim iNoOfMembers As Integer = CulvStructAnalysis.iNoOfMembers
        Dim dblMembLength() As Double = CulvStructAnalysis.dblMembLength
        Dim bIsWallHinged As Boolean = CulvOptions.bIsWallHinged

        ' One row per member. Columns 0 to 2 are axial, shear and moment at the start node, and 3
        ' to 5 are the same at the end node; GetMemberEndForces and GetSectionForces read this
        ' order.
        Dim dblMLoads(9, 5) As Double
        Dim dblForces(5) As Double
        Dim dblA As Double
        Dim dblB As Double
        Dim dblC As Double
        Dim dblUDL As Double
        Dim dblSol As Double

        Dim iTopWallOnly As Integer
        Dim iTopWallAndSlab As Integer

        ' iTopWallOnly is the number of top members, and so the index of the first wall;
        ' iTopWallAndSlab is the index of the last wall. With 4 members the loops cover top member
        ' 0, walls 1 to 2 and floor member 3. Any count other than 4 or 7 takes the ten-member
        ' split. GetJointStiffnessMatrix repeats this split, and the two must agree.
        If iNoOfMembers = 4 Then
            iTopWallOnly = 1
            iTopWallAndSlab = 2
        ElseIf iNoOfMembers = 7 Then
            iTopWallOnly = 2
            iTopWallAndSlab = 4
        Else
            iTopWallOnly = 3
            iTopWallAndSlab = 6
        End If

        ' Top members are treated as fixed at both ends for every load.
        For n1 As Integer = 0 To iTopWallOnly - 1 Step 1
            For n2 As Integer = 0 To UBound(dblPointTransLoads, 2) Step 1
                'Point load... bending (start)
                dblMLoads(n1, 0) += 0
                ' Fixed-fixed point load, with a the position fraction and b = 1 − a: start shear
                ' is P·b²(3a + b) and start moment is P·a·b²·L. For P = 10 at midspan the shear is
                ' 10 × 0.25 × 2 = 5 and the moment 1.25L, i.e. PL/8.
                dblMLoads(n1, 1) += dblPointTransLoads(n1, n2, 0) * (1 - dblPointTransLoads(n1, n2, 1)) ^ 2 * (3 * dblPointTransLoads(n1, n2, 1) + (1 - dblPointTransLoads(n1, n2, 1)))
                dblMLoads(n1, 2) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) * (1 - dblPointTransLoads(n1, n2, 1)) ^ 2 * dblMembLength(n1)
                dblMLoads(n1, 3) += 0
                ' End shear is P·a²(a + 3b) and end moment −P·a²·b·L; at midspan they give 5 and
                ' −1.25L. Since b²(3a + b) + a²(a + 3b) = (a + b)³ = 1, the two shears always add
                ' up to P.
                dblMLoads(n1, 4) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) ^ 2 * (dblPointTransLoads(n1, n2, 1) + 3 * (1 - dblPointTransLoads(n1, n2, 1)))
                dblMLoads(n1, 5) += -dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) ^ 2 * (1 - dblPointTransLoads(n1, n2, 1)) * dblMembLength(n1)
                'End point load on vertical walls
            Next n2
        Next n1

        ' The upper bound is inclusive, so this loop covers every wall from the first wall index
        ' through the last.
        For n1 As Integer = iTopWallOnly To iTopWallAndSlab Step 1
            For n2 As Integer = 0 To UBound(dblPointTransLoads, 2) Step 1
                'Point load... bending (start)
                If bIsWallHinged = False Then
                    dblMLoads(n1, 0) += 0
                    dblMLoads(n1, 1) += dblPointTransLoads(n1, n2, 0) * (1 - dblPointTransLoads(n1, n2, 1)) ^ 2 * (3 * dblPointTransLoads(n1, n2, 1) + (1 - dblPointTransLoads(n1, n2, 1)))
                    dblMLoads(n1, 2) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) * (1 - dblPointTransLoads(n1, n2, 1)) ^ 2 * dblMembLength(n1)
                    dblMLoads(n1, 3) += 0
                    dblMLoads(n1, 4) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) ^ 2 * (dblPointTransLoads(n1, n2, 1) + 3 * (1 - dblPointTransLoads(n1, n2, 1)))
                    dblMLoads(n1, 5) += -dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) ^ 2 * (1 - dblPointTransLoads(n1, n2, 1)) * dblMembLength(n1)
                Else
                    'Externally hinged walls
                    dblMLoads(n1, 0) += 0
                    ' The hinged case treats the wall as fixed at its start (top) node and pinned
                    ' at its end node, so its end moment stays zero. For P = 10 at midspan: start
                    ' shear 10(1 − 0.25/2 × 2.5) = 6.875, end shear 3.125, and start moment 10 ×
                    ' 0.5 × 0.5 × 1.5/2 × L = 1.875L.
                    dblMLoads(n1, 1) += dblPointTransLoads(n1, n2, 0) * (1 - (dblPointTransLoads(n1, n2, 1) ^ 2) / 2 * (3 - dblPointTransLoads(n1, n2, 1)))
                    dblMLoads(n1, 2) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) * dblMembLength(n1) * (1 - dblPointTransLoads(n1, n2, 1)) * (2 - dblPointTransLoads(n1, n2, 1)) / 2
                    dblMLoads(n1, 3) += 0
                    dblMLoads(n1, 4) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) ^ 2 * (3 - dblPointTransLoads(n1, n2, 1)) / 2
                    dblMLoads(n1, 5) += 0
                End If
                'End point load on walls
            Next n2
        Next n1

        ' Floor members run from the one after the last wall to the last member. They use the same
        ' fixed-fixed formulas as the top members.
        For n1 As Integer = iTopWallAndSlab + 1 To iNoOfMembers - 1 Step 1
            For n2 As Integer = 0 To UBound(dblPointTransLoads, 2) Step 1
                'Point load... bending (start)
                dblMLoads(n1, 0) += 0
                dblMLoads(n1, 1) += dblPointTransLoads(n1, n2, 0) * (1 - dblPointTransLoads(n1, n2, 1)) ^ 2 * (3 * dblPointTransLoads(n1, n2, 1) + (1 - dblPointTransLoads(n1, n2, 1)))
                dblMLoads(n1, 2) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) * (1 - dblPointTransLoads(n1, n2, 1)) ^ 2 * dblMembLength(n1)
                dblMLoads(n1, 3) += 0
                dblMLoads(n1, 4) += dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) ^ 2 * (dblPointTransLoads(n1, n2, 1) + 3 * (1 - dblPointTransLoads(n1, n2, 1)))
                dblMLoads(n1, 5) += -dblPointTransLoads(n1, n2, 0) * dblPointTransLoads(n1, n2, 1) ^ 2 * (1 - dblPointTransLoads(n1, n2, 1)) * dblMembLength(n1)
                'End point load... bending (end)
            Next n2
        Next n1

        For n1 As Integer = 0 To iTopWallOnly - 1 Step 1
            For n2 As Integer = 0 To UBound(dblDistribTransLoads, 2) Step 1
                'UDL & Trapzoidal... bending (start)
                dblA = dblDistribTransLoads(n1, n2, 1)
                ' dblA is the unloaded fraction before the load, dblB the unloaded fraction after
                ' it, and dblC the loaded fraction, so dblA + dblC + dblB = 1. A load from 0.2 to
                ' 0.7 gives a = 0.2, b = 0.3 and c = 0.5.
                dblB = 1 - dblDistribTransLoads(n1, n2, 3)
                dblC = dblDistribTransLoads(n1, n2, 3) - dblDistribTransLoads(n1, n2, 1)
                ' dblUDL is the resultant of the start intensity over the loaded length, w1·L·(1 −
                ' a − b). With w1 = 2 and L = 6 over the whole member it is 12.
                dblUDL = dblDistribTransLoads(n1, n2, 0) * dblMembLength(n1) * (1 - dblA - dblB)

                ' The load counts as uniform only when both intensities are exactly equal as
                ' doubles. Otherwise the trapezoid branch splits it into two triangles.
                If dblDistribTransLoads(n1, n2, 0) = dblDistribTransLoads(n1, n2, 2) Then
                    ' The start shear first takes the simply supported reaction W(1 − a + b)/2,
                    ' since the load's centre lies (1 − a + b)/2 of the length from the end. The
                    ' end takes the rest.
                    dblMLoads(n1, 1) += dblUDL * (1 - dblA + dblB) / 2
                    ' Fixed-end moment at the start. For a full-length load (a = b = 0) the
                    ' bracket is 1/12, giving W·L/12 = wL²/12, e.g. 12 × 6/12 = 6 for w = 2 and L
                    ' = 6.
                    dblForces(2) = dblUDL * dblMembLength(n1) * ((1 / 12) + dblA ^ 3 / 4 - dblA ^ 2 * 5 / 12 + dblA / 12 - dblA ^ 2 * dblB / 4 + dblA * dblB / 6 + dblA * dblB ^ 2 / 4 + dblB / 12 + dblB ^ 2 / 12 - dblB ^ 3 / 4)
                    dblMLoads(n1, 4) += (dblUDL - dblUDL * (1 - dblA + dblB) / 2)
                    ' The end moment uses the same polynomial with a and b exchanged. When they
                    ' are equal, the first branch evaluates it unswapped, which gives the same
                    ' value.
                    If dblA = dblB Then
                        dblForces(5) = -dblUDL * dblMembLength(n1) * ((1 / 12) + dblA ^ 3 / 4 - dblA ^ 2 * 5 / 12 + dblA / 12 - dblA ^ 2 * dblB / 4 + dblA * dblB / 6 + dblA * dblB ^ 2 / 4 + dblB / 12 + dblB ^ 2 / 12 - dblB ^ 3 / 4)
                    Else
                        dblForces(5) = -dblUDL * dblMembLength(n1) * ((1 / 12) + dblB ^ 3 / 4 - dblB ^ 2 * 5 / 12 + dblB / 12 - dblB ^ 2 * dblA / 4 + dblB * dblA / 6 + dblB * dblA ^ 2 / 4 + dblA / 12 + dblA ^ 2 / 12 - dblA ^ 3 / 4)
                    End If
                    ' Adds the shear that balances the two fixed-end moments, (M_start + M_end)/L,
                    ' to the start and removes it from the end. In the full-length uniform example
                    ' the moments are 6 and −6, so nothing changes.
                    dblMLoads(n1, 1) += (dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 4) += -(dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 2) += dblForces(2)
                    dblMLoads(n1, 5) += dblForces(5)
                Else
                    ' The trapezoid is treated as two triangles. dblUDL, now halved, is the
                    ' triangle peaking at w1 at the load start. dblSol is the triangle peaking at
                    ' w2 at the load end. Each resultant is intensity × loaded length / 2.
                    dblUDL = dblUDL / 2
                    dblSol = dblMembLength(n1) * (1 - dblA - dblB) * dblDistribTransLoads(n1, n2, 2) / 2
                    ' Simply supported start reactions use each triangle's centroid. The first
                    ' sits at a + c/3, leaving (2 − 2a + b)/3 to the end. The second sits at a +
                    ' 2c/3, leaving (1 − a + 2b)/3.
                    dblMLoads(n1, 1) += dblUDL * (2 - 2 * dblA + dblB) / 3 + dblSol * (1 + 2 * dblB - dblA) / 3
                    ' For a full-length load (a = b = 0) the two brackets reduce to 1/10 and 1/15.
                    ' The triangle heavy at the start gives wL²/20 at the start, and the one light
                    ' at the start gives wL²/30. The end moment below mirrors this pair.
                    dblForces(2) = dblUDL * dblMembLength(n1) * ((1 / 10) + dblA ^ 3 * 2 / 5 - dblA ^ 2 * 7 / 10 + dblA / 5 - dblA ^ 2 * dblB * 3 / 10 + dblA * dblB * 4 / 15 + dblA * dblB ^ 2 / 5 + dblB / 30 - dblB ^ 2 / 30 - dblB ^ 3 / 10)
                    dblForces(2) += dblSol * dblMembLength(n1) * ((1 / 15) - dblB ^ 3 * 2 / 5 + dblB ^ 2 / 5 + dblB * 2 / 15 + dblB ^ 2 * dblA * 3 / 10 + dblB * dblA * 1 / 15 - dblB * dblA ^ 2 / 5 - dblA / 30 - dblA ^ 2 * 2 / 15 + dblA ^ 3 / 10)
                    ' The end shear is each triangle's resultant less its start share, so start
                    ' and end shears add up to the total load before the moment correction.
                    dblMLoads(n1, 4) += (dblUDL + dblSol - dblUDL * (2 - 2 * dblA + dblB) / 3 - dblSol * (1 + 2 * dblB - dblA) / 3)
                    dblForces(5) = -dblUDL * dblMembLength(n1) * ((1 / 15) - dblA ^ 3 * 2 / 5 + dblA ^ 2 / 5 + dblA * 2 / 15 + dblA ^ 2 * dblB * 3 / 10 + dblA * dblB * 1 / 15 - dblA * dblB ^ 2 / 5 - dblB / 30 - dblB ^ 2 * 2 / 15 + dblB ^ 3 / 10)
                    dblForces(5) += -dblSol * dblMembLength(n1) * ((1 / 10) + dblB ^ 3 * 2 / 5 - dblB ^ 2 * 7 / 10 + dblB / 5 - dblB ^ 2 * dblA * 3 / 10 + dblB * dblA * 4 / 15 + dblB * dblA ^ 2 / 5 + dblA / 30 - dblA ^ 2 / 30 - dblA ^ 3 / 10)
                    dblMLoads(n1, 1) += (dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 4) += -(dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 2) += dblForces(2)
                    dblMLoads(n1, 5) += dblForces(5)
                End If
                'UDL & Trapzoidal... bending (end)
            Next n2
        Next n1

        ' Walls again, with the last wall index included. As with point loads, bIsWallHinged picks
        ' between fixed-fixed and fixed-pinned formulas.
        For n1 As Integer = iTopWallOnly To iTopWallAndSlab Step 1
            For n2 As Integer = 0 To UBound(dblDistribTransLoads, 2) Step 1
                'UDL & Trapzoidal... bending (start)
                dblA = dblDistribTransLoads(n1, n2, 1)
                dblB = 1 - dblDistribTransLoads(n1, n2, 3)
                dblC = dblDistribTransLoads(n1, n2, 3) - dblDistribTransLoads(n1, n2, 1)
                dblUDL = dblDistribTransLoads(n1, n2, 0) * dblMembLength(n1) * (1 - dblA - dblB)

                If bIsWallHinged = False Then
                    If dblDistribTransLoads(n1, n2, 0) = dblDistribTransLoads(n1, n2, 2) Then
                        dblMLoads(n1, 1) += dblUDL * (1 - dblA + dblB) / 2
                        dblForces(2) = dblUDL * dblMembLength(n1) * ((1 / 12) + dblA ^ 3 / 4 - dblA ^ 2 * 5 / 12 + dblA / 12 - dblA ^ 2 * dblB / 4 + dblA * dblB / 6 + dblA * dblB ^ 2 / 4 + dblB / 12 + dblB ^ 2 / 12 - dblB ^ 3 / 4)
                        dblMLoads(n1, 4) += (dblUDL - dblUDL * (1 - dblA + dblB) / 2)
                        If dblA = dblB Then
                            dblForces(5) = -dblUDL * dblMembLength(n1) * ((1 / 12) + dblA ^ 3 / 4 - dblA ^ 2 * 5 / 12 + dblA / 12 - dblA ^ 2 * dblB / 4 + dblA * dblB / 6 + dblA * dblB ^ 2 / 4 + dblB / 12 + dblB ^ 2 / 12 - dblB ^ 3 / 4)
                        Else
                            dblForces(5) = -dblUDL * dblMembLength(n1) * ((1 / 12) + dblB ^ 3 / 4 - dblB ^ 2 * 5 / 12 + dblB / 12 - dblB ^ 2 * dblA / 4 + dblB * dblA / 6 + dblB * dblA ^ 2 / 4 + dblA / 12 + dblA ^ 2 / 12 - dblA ^ 3 / 4)
                        End If
                        dblMLoads(n1, 1) += (dblForces(2) + dblForces(5)) / dblMembLength(n1)
                        dblMLoads(n1, 4) += -(dblForces(2) + dblForces(5)) / dblMembLength(n1)
                        dblMLoads(n1, 2) += dblForces(2)
                        dblMLoads(n1, 5) += dblForces(5)
                    Else
                        dblUDL = dblUDL / 2
                        dblSol = dblMembLength(n1) * (1 - dblA - dblB) * dblDistribTransLoads(n1, n2, 2) / 2
                        dblMLoads(n1, 1) += dblUDL * (2 - 2 * dblA + dblB) / 3 + dblSol * (1 + 2 * dblB - dblA) / 3
                        dblForces(2) = dblUDL * dblMembLength(n1) * (1 / 10 + dblA ^ 3 * 2 / 5 - dblA ^ 2 * 7 / 10 + dblA / 5 - dblA ^ 2 * dblB * 3 / 10 + dblA * dblB * 4 / 15 + dblA * dblB ^ 2 / 5 + dblB / 30 - dblB ^ 2 / 30 - dblB ^ 3 / 10)
                        dblForces(2) += dblSol * dblMembLength(n1) * (1 / 15 - dblB ^ 3 * 2 / 5 + dblB ^ 2 / 5 + dblB * 2 / 15 + dblB ^ 2 * dblA * 3 / 10 + dblB * dblA * 1 / 15 - dblB * dblA ^ 2 / 5 - dblA / 30 - dblA ^ 2 * 2 / 15 + dblA ^ 3 / 10)
                        dblMLoads(n1, 4) += (dblUDL + dblSol - dblUDL * (2 - 2 * dblA + dblB) / 3 - dblSol * (1 + 2 * dblB - dblA) / 3)
                        dblForces(5) = -dblUDL * dblMembLength(n1) * (1 / 15 - dblA ^ 3 * 2 / 5 + dblA ^ 2 / 5 + dblA * 2 / 15 + dblA ^ 2 * dblB * 3 / 10 + dblA * dblB * 1 / 15 - dblA * dblB ^ 2 / 5 - dblB / 30 - dblB ^ 2 * 2 / 15 + dblB ^ 3 / 10)
                        dblForces(5) += -dblSol * dblMembLength(n1) * (1 / 10 + dblB ^ 3 * 2 / 5 - dblB ^ 2 * 7 / 10 + dblB / 5 - dblB ^ 2 * dblA * 3 / 10 + dblB * dblA * 4 / 15 + dblB * dblA ^ 2 / 5 + dblA / 30 - dblA ^ 2 / 30 - dblA ^ 3 / 10)
                        dblMLoads(n1, 1) += (dblForces(2) + dblForces(5)) / dblMembLength(n1)
                        dblMLoads(n1, 4) += -(dblForces(2) + dblForces(5)) / dblMembLength(n1)
                        dblMLoads(n1, 2) += dblForces(2)
                        dblMLoads(n1, 5) += dblForces(5)
                    End If
                Else
                    'Apply load to hinged wall.
                    dblForces(4) = dblDistribTransLoads(n1, n2, 0) * dblMembLength(n1) / 40 * ((1 - dblB + dblA) * ((1 - dblB) ^ 2 + dblA ^ 2) * (5 - (1 - dblB)) - 4 * dblA ^ 3 * (5 - dblA)) _
                                       + dblDistribTransLoads(n1, n2, 2) * dblMembLength(n1) / 40 * (4 * (1 - dblB) ^ 3 * (5 - (1 - dblB)) - (1 - dblB + dblA) * ((1 - dblB) ^ 2 + dblA ^ 2) * (5 - dblA))
                    ' dblForces(4) is the end-node reaction of a member fixed at its start and
                    ' pinned at its end under the trapezoidal load. For a full-length uniform w (a
                    ' = b = 0) the two terms give wL/10 + 11wL/40 = 3wL/8.
                    dblMLoads(n1, 4) += dblForces(4)
                    ' The start shear is the total load ½(w1 + w2)·L·c less the end reaction; in
                    ' the uniform example that is 5wL/8.
                    dblMLoads(n1, 1) += (0.5 * (dblDistribTransLoads(n1, n2, 0) + dblDistribTransLoads(n1, n2, 2)) * dblMembLength(n1) * dblC - dblForces(4))
                    ' The start moment is the load's moment about the start node, taken as two
                    ' triangles at a + c/3 and a + 2c/3, less the end reaction times L. In the
                    ' uniform example that gives −3/8 + 1/6 + 1/3 = 1/8, i.e. wL²/8. No end moment
                    ' is added, matching the pinned end.
                    dblMLoads(n1, 2) += (-dblForces(4) * dblMembLength(n1) + 0.5 * dblDistribTransLoads(n1, n2, 0) * dblMembLength(n1) ^ 2 * dblC * (dblDistribTransLoads(n1, n2, 1) + dblC / 3) + 1 / 6 * dblDistribTransLoads(n1, n2, 2) * dblMembLength(n1) ^ 2 * dblC * (dblDistribTransLoads(n1, n2, 1) + 2 * (1 - dblB)))
                End If
                'UDL & Trapzoidal... bending (end)
            Next n2
        Next n1

        ' Floor members use the fixed-fixed uniform and trapezoidal formulas, the same as the top
        ' members.
        For n1 As Integer = iTopWallAndSlab + 1 To iNoOfMembers - 1 Step 1
            For n2 As Integer = 0 To UBound(dblDistribTransLoads, 2) Step 1
                'UDL & Trapzoidal... bending (start)
                dblA = dblDistribTransLoads(n1, n2, 1)
                dblB = 1 - dblDistribTransLoads(n1, n2, 3)
                dblC = dblDistribTransLoads(n1, n2, 3) - dblDistribTransLoads(n1, n2, 1)
                dblUDL = dblDistribTransLoads(n1, n2, 0) * dblMembLength(n1) * (1 - dblA - dblB)

                If dblDistribTransLoads(n1, n2, 0) = dblDistribTransLoads(n1, n2, 2) Then
                    dblMLoads(n1, 1) += dblUDL * (1 - dblA + dblB) / 2
                    dblForces(2) = dblUDL * dblMembLength(n1) * ((1 / 12) + dblA ^ 3 / 4 - dblA ^ 2 * 5 / 12 + dblA / 12 - dblA ^ 2 * dblB / 4 + dblA * dblB / 6 + dblA * dblB ^ 2 / 4 + dblB / 12 + dblB ^ 2 / 12 - dblB ^ 3 / 4)
                    dblMLoads(n1, 4) += (dblUDL - dblUDL * (1 - dblA + dblB) / 2)
                    If dblA = dblB Then
                        dblForces(5) = (-dblUDL * dblMembLength(n1) * ((1 / 12) + dblA ^ 3 / 4 - dblA ^ 2 * 5 / 12 + dblA / 12 - dblA ^ 2 * dblB / 4 + dblA * dblB / 6 + dblA * dblB ^ 2 / 4 + dblB / 12 + dblB ^ 2 / 12 - dblB ^ 3 / 4))
                    Else
                        dblForces(5) = (-dblUDL * dblMembLength(n1) * ((1 / 12) + dblB ^ 3 / 4 - dblB ^ 2 * 5 / 12 + dblB / 12 - dblB ^ 2 * dblA / 4 + dblB * dblA / 6 + dblB * dblA ^ 2 / 4 + dblA / 12 + dblA ^ 2 / 12 - dblA ^ 3 / 4))
                    End If
                    dblMLoads(n1, 1) += (dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 4) += -(dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 2) += dblForces(2)
                    dblMLoads(n1, 5) += dblForces(5)
                Else
                    dblUDL = dblUDL / 2
                    dblSol = dblMembLength(n1) * (1 - dblA - dblB) * dblDistribTransLoads(n1, n2, 2) / 2
                    dblMLoads(n1, 1) += dblUDL * (2 - 2 * dblA + dblB) / 3 + dblSol * (1 + 2 * dblB - dblA) / 3
                    dblForces(2) = dblUDL * dblMembLength(n1) * (1 / 10 + dblA ^ 3 * 2 / 5 - dblA ^ 2 * 7 / 10 + dblA / 5 - dblA ^ 2 * dblB * 3 / 10 + dblA * dblB * 4 / 15 + dblA * dblB ^ 2 / 5 + dblB / 30 - dblB ^ 2 / 30 - dblB ^ 3 / 10)
                    dblForces(2) += dblSol * dblMembLength(n1) * (1 / 15 - dblB ^ 3 * 2 / 5 + dblB ^ 2 / 5 + dblB * 2 / 15 + dblB ^ 2 * dblA * 3 / 10 + dblB * dblA * 1 / 15 - dblB * dblA ^ 2 / 5 - dblA / 30 - dblA ^ 2 * 2 / 15 + dblA ^ 3 / 10)
                    dblMLoads(n1, 4) += (dblUDL + dblSol - dblUDL * (2 - 2 * dblA + dblB) / 3 - dblSol * (1 + 2 * dblB - dblA) / 3)
                    dblForces(5) = -dblUDL * dblMembLength(n1) * (1 / 15 - dblA ^ 3 * 2 / 5 + dblA ^ 2 / 5 + dblA * 2 / 15 + dblA ^ 2 * dblB * 3 / 10 + dblA * dblB * 1 / 15 - dblA * dblB ^ 2 / 5 - dblB / 30 - dblB ^ 2 * 2 / 15 + dblB ^ 3 / 10)
                    dblForces(5) += -dblSol * dblMembLength(n1) * (1 / 10 + dblB ^ 3 * 2 / 5 - dblB ^ 2 * 7 / 10 + dblB / 5 - dblB ^ 2 * dblA * 3 / 10 + dblB * dblA * 4 / 15 + dblB * dblA ^ 2 / 5 + dblA / 30 - dblA ^ 2 / 30 - dblA ^ 3 / 10)
                    dblMLoads(n1, 1) += (dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 4) += -(dblForces(2) + dblForces(5)) / dblMembLength(n1)
                    dblMLoads(n1, 2) += dblForces(2)
                    dblMLoads(n1, 5) += dblForces(5)
                End If
                'UDL & Trapzoidal... bending (end)
            Next n2
        Next n1

        For n1 As Integer = 0 To iNoOfMembers - 1 Step 1
            For n2 As Integer = 0 To UBound(dblDistribAxialLoads, 2) Step 1
                'Distributed axial load
                dblMLoads(n1, 0) += -dblDistribAxialLoads(n1, n2, 0) * dblMembLength(n1) * (dblDistribAxialLoads(n1, n2, 2) - dblDistribAxialLoads(n1, n2, 1) - 0.5 * (dblDistribAxialLoads(n1, n2, 2) - dblDistribAxialLoads(n1, n2, 1)) * (dblDistribAxialLoads(n1, n2, 2) + dblDistribAxialLoads(n1, n2, 1)))
                ' Axial loads are split like simple-support reactions. For a load from s to e, the
                ' end takes q·L·(e − s)·(e + s)/2, the share set by the load's centre, and the
                ' start takes the rest, both negated. For q = 1, L = 10, s = 0 and e = 1 both ends
                ' get −5. Every member is treated this way, hinged or not.
                dblMLoads(n1, 3) += -0.5 * dblDistribAxialLoads(n1, n2, 0) * dblMembLength(n1) * (dblDistribAxialLoads(n1, n2, 2) - dblDistribAxialLoads(n1, n2, 1)) * (dblDistribAxialLoads(n1, n2, 2) + dblDistribAxialLoads(n1, n2, 1))
                'End distributed axial load
            Next n2
        Next n1

        'create the instance of the values to be returned and write values
        Dim rtrnGetFixedEndActions As New IxtaVan.cls_rtrnGetFixedEndActions
        ' Rows beyond iNoOfMembers − 1 are never written and stay zero.
        rtrnGetFixedEndActions.dblMLoads = dblMLoads

        Return rtrnGetFixedEndActions

    End Function

    ''' <summary>
    ''' Builds each member's 6×6 stiffness in local axes, rotates it to global axes by its angle,
    ''' and adds it into a joint matrix of size 3·iNoOfNodes. It then moves every restrained row and
    ''' column to the end. The top-left iNoDOF × iNoDOF block then holds the free degrees of freedom
    ''' in increasing original order, the block GetMemberEndForces inverts.
    ''' </summary>
    Public Function GetJointStiffnessMatrix(ByVal CulvMaterials As IxtaVan.cls_Materials, ByVal CulvOptions As IxtaVan.cls_CulvOptions, ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis) As IxtaVan.cls_JointStiffness

        Dim iNoOfMembers As Integer = CulvStructAnalysis.iNoOfMembers
        Dim iNoOfNodes As Integer = CulvStructAnalysis.iNoOfNodes
        Dim iDOF() As Integer = CulvStructAnalysis.iDOF
        Dim iNodes(,) As Integer = CulvStructAnalysis.iNodes
        Dim dblMembArea() As Double = CulvStructAnalysis.dblMembArea
        Dim dblMembLength() As Double = CulvStructAnalysis.dblMembLength
        Dim dblMembMomentI() As Double = CulvStructAnalysis.dblMembMomentI
        Dim dblTheta() As Double = CulvStructAnalysis.dblTheta
        Dim dblConcCompStr As Double = CulvMaterials.dblConcCompStr
        Dim bIsWallHinged As Boolean = CulvOptions.bIsWallHinged

        Dim dblEs As Double
        Dim dblMStiff(9, 5, 5) As Double
        Dim dblMStiffWall(9, 5, 5) As Double
        Dim dblMStiffLocal(5, 5) As Double
        Dim dblMStiffGlobal(5, 5) As Double
        Dim dblTransfrom(iNoOfMembers - 1, 5, 5) As Double
        Dim dblTransfromTrans(5, 5) As Double
        Dim dblJointStiff((iNoOfNodes * 3) - 1, (iNoOfNodes * 3) - 1) As Double
        Dim dblTempArray((iNoOfNodes * 3) - 1) As Double
        Dim iNoDOF As Integer
        Dim iTempCheck As Integer
        Dim iTopWallOnly As Integer
        Dim iTopWallAndSlab As Integer

        ' StdFun supplies the matrix multiply and transpose used to rotate the member matrices.
        Dim arrFunc As StdFun = New StdFun


        ' Member stiffness in local axes
        dblEs = 1820 * Sqrt(dblConcCompStr)

        ' Number of degrees of freedom
        iNoDOF = 0
        ' Counts zero codes only over entries that belong to nodes of this model, giving 9 for one
        ' cell, 14 for two and 19 for three. Every member uses the same modulus dblEs, 1820 ×
        ' √dblConcCompStr, so a strength of 16 gives 7280.
        For n1 As Integer = 0 To iNoOfNodes * 3 - 1 Step 1
            If iDOF(n1) = 0 Then iNoDOF += 1
        Next n1

        For n1 As Integer = 0 To iNoOfMembers - 1 Step 1
            ' Local index order is axial, transverse and rotation at the start node, then the same
            ' at the end node. The axial terms are ±EA/L.
            dblMStiff(n1, 0, 0) = dblMembArea(n1) * dblEs / dblMembLength(n1)
            dblMStiff(n1, 0, 3) = -dblMStiff(n1, 0, 0)
            dblMStiff(n1, 3, 0) = -dblMStiff(n1, 0, 0)
            dblMStiff(n1, 3, 3) = dblMStiff(n1, 0, 0)
        Next n1

        For n1 = 0 To iNoOfMembers - 1 Step 1
            ' Transverse translation terms are ±12EI/L³.
            dblMStiff(n1, 1, 1) = 12 * dblEs * dblMembMomentI(n1) / dblMembLength(n1) ^ 3
            dblMStiff(n1, 1, 4) = -dblMStiff(n1, 1, 1)
            dblMStiff(n1, 4, 1) = -dblMStiff(n1, 1, 1)
            dblMStiff(n1, 4, 4) = dblMStiff(n1, 1, 1)
        Next n1

        For n1 = 0 To iNoOfMembers - 1 Step 1
            ' The translation–rotation coupling is 6EI/L². It is positive between start transverse
            ' and either rotation and negative between end transverse and either rotation, which
            ' keeps the matrix symmetric.
            dblMStiff(n1, 1, 2) = 6 * dblEs * dblMembMomentI(n1) / dblMembLength(n1) ^ 2
            dblMStiff(n1, 1, 5) = dblMStiff(n1, 1, 2)
            dblMStiff(n1, 2, 1) = dblMStiff(n1, 1, 2)
            dblMStiff(n1, 2, 4) = -dblMStiff(n1, 1, 2)
            dblMStiff(n1, 4, 2) = -dblMStiff(n1, 1, 2)
            dblMStiff(n1, 4, 5) = -dblMStiff(n1, 1, 2)
            dblMStiff(n1, 5, 1) = dblMStiff(n1, 1, 2)
            dblMStiff(n1, 5, 4) = -dblMStiff(n1, 1, 2)
        Next n1

        For n1 = 0 To iNoOfMembers - 1 Step 1
            ' Rotational terms are 4EI/L on the diagonal and 2EI/L, half of that, between the two
            ' end rotations.
            dblMStiff(n1, 2, 2) = 4 * dblEs * dblMembMomentI(n1) / dblMembLength(n1)
            dblMStiff(n1, 2, 5) = 0.5 * dblMStiff(n1, 2, 2)
            dblMStiff(n1, 5, 2) = 0.5 * dblMStiff(n1, 2, 2)
            dblMStiff(n1, 5, 5) = dblMStiff(n1, 2, 2)
        Next n1

        ' With hinged walls, each wall is rebuilt as fixed at its start (top) node and pinned at
        ' its end node. The coefficients become 3EI/L³, 3EI/L² and 3EI/L, and every term involving
        ' the end rotation (index 5) is zeroed. Floor members still supply rotational stiffness at
        ' the floor nodes. The wall range must match GetFixedEndActions, which loads the same
        ' members with pinned-end formulas.
        If bIsWallHinged = True Then
            If iNoOfMembers = 4 Then
                iTopWallOnly = 1
                iTopWallAndSlab = 2
            ElseIf iNoOfMembers = 7 Then
                iTopWallOnly = 2
                iTopWallAndSlab = 4
            Else
                iTopWallOnly = 3
                iTopWallAndSlab = 6
            End If

            For n1 = iTopWallOnly To iTopWallAndSlab Step 1
                dblMStiff(n1, 1, 1) = 3 * dblEs * dblMembMomentI(n1) / dblMembLength(n1) ^ 3
                dblMStiff(n1, 1, 4) = -dblMStiff(n1, 1, 1)
                dblMStiff(n1, 4, 1) = -dblMStiff(n1, 1, 1)
                dblMStiff(n1, 4, 4) = dblMStiff(n1, 1, 1)
            Next n1

            For n1 = iTopWallOnly To iTopWallAndSlab Step 1
                dblMStiff(n1, 1, 2) = 3 * dblEs * dblMembMomentI(n1) / dblMembLength(n1) ^ 2
                dblMStiff(n1, 1, 5) = 0
                dblMStiff(n1, 2, 1) = dblMStiff(n1, 1, 2)
                dblMStiff(n1, 2, 4) = -dblMStiff(n1, 1, 2)
                dblMStiff(n1, 4, 2) = -dblMStiff(n1, 1, 2)
                dblMStiff(n1, 4, 5) = 0
                dblMStiff(n1, 5, 1) = 0
                dblMStiff(n1, 5, 4) = 0
            Next n1

            For n1 = iTopWallOnly To iTopWallAndSlab Step 1
                dblMStiff(n1, 2, 2) = 3 * dblEs * dblMembMomentI(n1) / dblMembLength(n1)
                dblMStiff(n1, 2, 5) = 0
                dblMStiff(n1, 5, 2) = 0
                dblMStiff(n1, 5, 5) = 0
            Next n1
        End If

        'Transfer matricies
        For n1 = 0 To iNoOfMembers - 1 Step 1
            '========================================================
            dblTransfrom(n1, 0, 0) = Cos(dblTheta(n1))
            ' Uses the rotation block [cos, sin; −sin, cos] for each node's translations and 1 for
            ' its rotation, so local = T × global. For horizontal members T is the identity; for
            ' walls at −PI/2, local x becomes the negative of global y.
            dblTransfrom(n1, 0, 1) = Sin(dblTheta(n1))
            dblTransfrom(n1, 1, 0) = -Sin(dblTheta(n1))
            dblTransfrom(n1, 1, 1) = Cos(dblTheta(n1))
            dblTransfrom(n1, 2, 2) = 1
            dblTransfrom(n1, 3, 3) = Cos(dblTheta(n1))
            dblTransfrom(n1, 3, 4) = Sin(dblTheta(n1))
            dblTransfrom(n1, 4, 3) = -Sin(dblTheta(n1))
            dblTransfrom(n1, 4, 4) = Cos(dblTheta(n1))
            dblTransfrom(n1, 5, 5) = 1
        Next n1

        'Stiffness transfrom
        For n1 = 0 To iNoOfMembers - 1 Step 1

            ' Copies one member's local matrix and transform into 6×6 work arrays.
            ' dblTransfromTrans holds the untransposed transform until the mTranspose call.
            For n2 = 0 To 5 Step 1
                For n3 = 0 To 5 Step 1
                    dblMStiffLocal(n2, n3) = dblMStiff(n1, n2, n3)
                    dblTransfromTrans(n2, n3) = dblTransfrom(n1, n2, n3)
                Next n3
            Next n2
            ' The products are taken as (local, T) and then (T transposed, that result), giving
            ' the member's global stiffness, which is stored in dblMStiffWall.
            dblMStiffGlobal = arrFunc.mMultiply2D(dblMStiffLocal, dblTransfromTrans)
            dblTransfromTrans = arrFunc.mTranspose(dblTransfromTrans)
            dblMStiffGlobal = arrFunc.mMultiply2D(dblTransfromTrans, dblMStiffGlobal)

            For n2 = 0 To 5 Step 1
                For n3 = 0 To 5 Step 1
                    dblMStiffWall(n1, n2, n3) = dblMStiffGlobal(n2, n3)
                Next n3
            Next n2
        Next n1
        '================================================================

        'Joint stiffness array.
        'Construct the joint stiffness matrix
        'calculate member contributions in global joint stiffness matrix
        For n1 = 0 To iNoOfMembers - 1 Step 1
            ' Each member's 6×6 global matrix is split into four 3×3 blocks. They are added at
            ' rows and columns node*3 to node*3+2 of its start and end nodes, and contributions
            ' from members sharing a node accumulate.
            For n2 = 0 To 2 Step 1
                For n3 = 0 To 2 Step 1
                    dblJointStiff(iNodes(n1, 0) * 3 + n2, iNodes(n1, 0) * 3 + n3) = dblJointStiff(iNodes(n1, 0) * 3 + n2, iNodes(n1, 0) * 3 + n3) + dblMStiffWall(n1, n2, n3)
                Next n3
            Next n2

            For n2 = 0 To 2 Step 1
                For n3 = 0 To 2 Step 1
                    dblJointStiff(iNodes(n1, 0) * 3 + n2, iNodes(n1, 1) * 3 + n3) = dblJointStiff(iNodes(n1, 0) * 3 + n2, iNodes(n1, 1) * 3 + n3) + dblMStiffWall(n1, n2, n3 + 3)
                Next n3
            Next n2

            For n2 = 0 To 2 Step 1
                For n3 = 0 To 2 Step 1
                    dblJointStiff(iNodes(n1, 1) * 3 + n2, iNodes(n1, 0) * 3 + n3) = dblJointStiff(iNodes(n1, 1) * 3 + n2, iNodes(n1, 0) * 3 + n3) + dblMStiffWall(n1, n2 + 3, n3)
                Next n3
            Next n2

            For n2 = 0 To 2 Step 1
                For n3 = 0 To 2 Step 1
                    dblJointStiff(iNodes(n1, 1) * 3 + n2, iNodes(n1, 1) * 3 + n3) = dblJointStiff(iNodes(n1, 1) * 3 + n2, iNodes(n1, 1) * 3 + n3) + dblMStiffWall(n1, n2 + 3, n3 + 3)
                Next n3
            Next n2
        Next n1

        ' Modification for restraint

        ' First pass moves restrained rows to the end of the array
        For n1 = 0 To (iNoOfNodes * 3 - 1) Step 1
            ' Row n1 is found at n1 − iTempCheck because each restrained row already moved to the
            ' bottom shifted later rows up by one. Restrained indices are met in increasing order,
            ' so the result is free rows in original order followed by restrained rows in original
            ' order. With one cell (restraints 7, 9, 10), rows 0 to 8 end up as original rows 0 to
            ' 6, 8 and 11.
            If iDOF(n1) = 1 Then
                For n2 = 0 To (iNoOfNodes * 3 - 1) Step 1
                    dblTempArray(n2) = dblJointStiff(n1 - iTempCheck, n2)
                Next n2
                For n2 = n1 - iTempCheck To ((iNoOfNodes * 3 - 2)) Step 1
                    For n3 = 0 To iNoOfNodes * 3 - 1 Step 1
                        dblJointStiff(n2, n3) = dblJointStiff(n2 + 1, n3)
                    Next n3
                Next n2
                For n2 = 0 To iNoOfNodes * 3 - 1 Step 1
                    dblJointStiff(iNoOfNodes * 3 - 1, n2) = dblTempArray(n2)
                Next n2
                iTempCheck += 1
            End If

        Next n1

        ' The column pass repeats the same shift with its own count starting from zero. Rows and
        ' columns therefore get the same permutation, and the free-free block sits at the top
        ' left.
        iTempCheck = 0
        For n1 = 0 To (iNoOfNodes * 3 - 1) Step 1
            If iDOF(n1) = 1 Then
                For n2 = 0 To (iNoOfNodes * 3 - 1) Step 1
                    dblTempArray(n2) = dblJointStiff(n2, n1 - iTempCheck)
                Next n2
                For n2 = n1 - iTempCheck To ((iNoOfNodes * 3 - 2)) Step 1
                    For n3 = 0 To iNoOfNodes * 3 - 1 Step 1
                        dblJointStiff(n3, n2) = dblJointStiff(n3, n2 + 1)
                    Next n3
                Next n2
                For n2 = 0 To iNoOfNodes * 3 - 1 Step 1
                    dblJointStiff(n2, iNoOfNodes * 3 - 1) = dblTempArray(n2)
                Next n2
                iTempCheck += 1
            End If
        Next n1

        'create the instance of the values to be returned and write values
        Dim rtrnGetJointStiffness As New IxtaVan.cls_JointStiffness
        ' dblMStiff holds each member's stiffness in its own local axes, as GetMemberEndForces uses it.
        rtrnGetJointStiffness.dblMStiff = dblMStiff
        rtrnGetJointStiffness.dblTransfrom = dblTransfrom
        rtrnGetJointStiffness.dblJointStiff = dblJointStiff
        ' iNoDOF tells GetMemberEndForces how large a top-left block to invert.
        rtrnGetJointStiffness.iNoDOF = iNoDOF

        Return rtrnGetJointStiffness

    End Function

    ''' <summary>
    ''' Solves for free joint displacements using the fixed-end actions as the only loads, and
    ''' returns each member's end forces in local axes. dblMLoads must come from GetFixedEndActions
    ''' for the same model, and CulvJointStiffness from GetJointStiffnessMatrix with its free block
    ''' at the top left.
    ''' </summary>
    Public Function GetMemberEndForces(ByVal CulvOptions As IxtaVan.cls_CulvOptions, ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, _
                                        ByVal CulvJointStiffness As IxtaVan.cls_JointStiffness, ByVal dblMLoads(,) As Double) As IxtaVan.cls_rtrnGetMemberEndForces

        Dim iNoOfMembers As Integer = CulvStructAnalysis.iNoOfMembers
        Dim iNoOfNodes As Integer = CulvStructAnalysis.iNoOfNodes
        Dim iNoDOF As Integer = CulvJointStiffness.iNoDOF
        Dim iNodes(,) As Integer = CulvStructAnalysis.iNodes
        Dim iDOF() As Integer = CulvStructAnalysis.iDOF
        Dim dblJointStiff(,) As Double = CulvJointStiffness.dblJointStiff
        ' This is the local member stiffness dblMStiff, which the final step needs because
        ' displacements are rotated back to local axes first.
        Dim dblMStiffWall(,,) As Double = CulvJointStiffness.dblMStiff
        Dim dblTransfrom(,,) As Double = CulvJointStiffness.dblTransfrom

        Dim arrFunc As StdFun = New StdFun
        Dim dblMForces(9, 5) As Double
        Dim dblMStiffLocal(5, 5) As Double
        Dim dblMStiffGlobal(5, 5) As Double
        Dim dblJointForces(iNoOfMembers - 1, 5) As Double
        Dim dblJointForcesGlobal((iNoOfNodes * 3) - 1) As Double
        Dim dblJointForcesHinge((iNoOfNodes * 3) - 1) As Double
        Dim dblForces(5) As Double
        Dim dblFEAction(5) As Double
        Dim dblUnknown(iNoOfMembers - 1, 5) As Double
        Dim dblForcesHinge(5) As Double
        Dim iFreeToo As Integer
        Dim dblUnknownTemp(iNoDOF - 1) As Double
        Dim dblFEATemp((iNoOfNodes * 3) - 1) As Double

        ' Sized to the free degrees of freedom only; it is filled from the top-left block of the
        ' reordered joint matrix.
        Dim dblInvJointStiff(iNoDOF - 1, iNoDOF - 1) As Double

        ' Transforms each member's fixed-end actions to global axes with the transposed transform.
        ' Tᵀ is the inverse of the rotation T, since a rotation matrix is orthogonal.
        For n1 = 0 To iNoOfMembers - 1 Step 1
            'Transform fixed end force to global force NB can't use normal arr mult as results in a X4 column
            'GLOBAL = t^T x LOCAL

            'Convert to columns first
            For n2 = 0 To 5 Step 1
                dblForces(n2) = dblMLoads(n1, n2)
                For n3 = 0 To 5 Step 1
                    dblMStiffGlobal(n2, n3) = dblTransfrom(n1, n2, n3)
                Next n3
            Next n2

            dblMStiffGlobal = arrFunc.mTranspose(dblMStiffGlobal)
            'GLOBAL = TRANSFORM^T x LOCAL
            dblFEAction = arrFunc.mMultiply1D(dblMStiffGlobal, dblForces)

            For n2 = 0 To 5 Step 1
                'Write total fixed end forces into array for later manipulation
                dblJointForces(n1, n2) = dblFEAction(n2)
            Next n2
        Next n1

        ' Next construct the joint forces obtained from the fixed end forces
        For n1 = 0 To iNoOfMembers - 1 Step 1
            ' Adds the start-node and end-node parts of each member's global fixed-end actions
            ' into the joint vector at node*3 + d, summing where members meet.
            For n2 = 0 To 2 Step 1
                dblJointForcesGlobal(iNodes(n1, 0) * 3 + n2) = dblJointForcesGlobal(iNodes(n1, 0) * 3 + n2) + dblJointForces(n1, n2)
            Next n2

            For n2 = 0 To 2 Step 1
                dblJointForcesGlobal(iNodes(n1, 1) * 3 + n2) = dblJointForcesGlobal(iNodes(n1, 1) * 3 + n2) + dblJointForces(n1, n2 + 3)
            Next n2

        Next n1


        ' Calculate unbalanced moment/force at each node
        'Multibly K x F = Pe
        'For later modification of matrix the member load forces are also required
        For n1 = 0 To iNoOfNodes * 3 - 1 Step 1
            'The minus seems odd doesnt it.
            dblJointForcesHinge(n1) = 0 - dblJointForcesGlobal(n1)
        Next n1

        ' Remove free moments from cosntruction
        iFreeToo = 0
        ' The applied joint loads are the fixed-end actions reversed, hence the negation above.
        ' This loop gathers their free entries in increasing index order, the same order the
        ' reordering gave the free block of the stiffness matrix. Restrained entries are dropped.
        For n1 = 0 To iNoOfNodes * 3 - 1 Step 1
            If iDOF(n1) = 0 Then
                dblUnknownTemp(iFreeToo) = dblJointForcesHinge(n1)
                iFreeToo += 1
            End If
        Next n1

        ' The reordering in GetJointStiffnessMatrix put the free-free partition first, so indices
        ' 0 to iNoDOF − 1 are exactly that block.
        For n1 = 0 To iNoDOF - 1 Step 1
            For n2 = 0 To iNoDOF - 1 Step 1
                dblInvJointStiff(n1, n2) = dblJointStiff(n1, n2)
            Next n2
        Next n1

        ' Free displacements are the inverse of the free-free stiffness block times the reversed
        ' fixed-end joint loads.
        dblUnknownTemp = arrFunc.mMultiply1D(arrFunc.mInverse(dblInvJointStiff), dblUnknownTemp)

        iFreeToo = 0
        ' Scatters the displacements back to their full node*3 + d positions, with zero at every
        ' restrained entry.
        For n1 = 0 To iNoOfNodes * 3 - 1 Step 1
            If iDOF(n1) = 0 Then
                dblFEATemp(n1) = dblUnknownTemp(iFreeToo)
                iFreeToo += 1
            Else
                dblFEATemp(n1) = 0
            End If
        Next n1

        ' Copies each member's start-node and end-node global displacements into its six slots by
        ' matching node numbers.
        For n1 = 0 To iNoOfMembers - 1 Step 1
            For n2 = 0 To iNoOfNodes - 1 Step 1
                If iNodes(n1, 0) = n2 Then
                    dblUnknown(n1, 0) = dblFEATemp(n2 * 3)
                    dblUnknown(n1, 1) = dblFEATemp(n2 * 3 + 1)
                    dblUnknown(n1, 2) = dblFEATemp(n2 * 3 + 2)
                End If
                If iNodes(n1, 1) = n2 Then
                    dblUnknown(n1, 3) = dblFEATemp(n2 * 3)
                    dblUnknown(n1, 4) = dblFEATemp(n2 * 3 + 1)
                    dblUnknown(n1, 5) = dblFEATemp(n2 * 3 + 2)
                End If
            Next n2
        Next n1

        For n1 = 0 To iNoOfMembers - 1 Step 1
            For n2 = 0 To 5 Step 1
                dblFEAction(n2) = dblUnknown(n1, n2)
                For n3 = 0 To 5 Step 1
                    dblMStiffGlobal(n2, n3) = dblTransfrom(n1, n2, n3)
                Next n3
            Next n2
            ' Rotates the member's end displacements into local axes with T, because the stiffness
            ' applied next is local.
            dblFEAction = arrFunc.mMultiply1D(dblMStiffGlobal, dblFEAction)
            For n2 = 0 To 5 Step 1
                dblForcesHinge(n2) = dblFEAction(n2)
            Next n2

            For n2 = 0 To 5 Step 1
                dblFEAction(n2) = dblForcesHinge(n2)
                For n3 = 0 To 5 Step 1
                    dblMStiffLocal(n2, n3) = dblMStiffWall(n1, n2, n3)
                Next n3
            Next n2

            ' Local stiffness times local displacements gives the forces from joint movement.
            ' Adding the fixed-end actions gives the end forces in the same axial, shear, moment
            ' order as dblMLoads. For a hinged wall, stiffness row 5 and the fixed-end end moment
            ' are both zero, so its end moment comes out zero.
            dblFEAction = arrFunc.mMultiply1D(dblMStiffLocal, dblFEAction)
            For n2 = 0 To 5 Step 1
                dblMForces(n1, n2) = dblMLoads(n1, n2) + dblFEAction(n2)
            Next n2

        Next n1

        'create the instance of the values to be returned and write values
        Dim rtrnGetMemberEndForces As New IxtaVan.cls_rtrnGetMemberEndForces
        rtrnGetMemberEndForces.dblMForces = dblMForces

        Return rtrnGetMemberEndForces

    End Function

    ''' <summary>
    ''' Evaluates axial force, shear and moment at eleven stations per member (fractions 0, 0.1, …
    ''' 1.0 of its length). Each station uses the start-end forces and the loads lying between the
    ''' start node and that station. It reruns GetFixedEndActions and GetMemberEndForces itself, so
    ''' it takes the same load arrays plus a joint stiffness from GetJointStiffnessMatrix.
    ''' </summary>
    Public Function GetSectionForces(ByVal dblDistribTransLoads(,,) As Double, ByVal dblDistribAxialLoads(,,) As Double, ByVal dblPointTransLoads(,,) As Double, _
                                        ByVal CulvOptions As IxtaVan.cls_CulvOptions, ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, _
                                        ByVal CulvJointStiffness As IxtaVan.cls_JointStiffness) As IxtaVan.cls_rtrnGetSectionForces
        Dim dblMembLength() As Double = CulvStructAnalysis.dblMembLength
        Dim iNoOfMembers As Integer = CulvStructAnalysis.iNoOfMembers
        Dim arrFunc As StdFun = New StdFun

        ' Indexed (member, station, force), with force 0 axial, 1 shear and 2 moment.
        Dim dblSectionForces(9, 10, 2) As Double
        ' Fixed-end actions are recomputed here from the load arrays, so the end forces and the
        ' section sums always use the same loads.
        Dim dblMLoads(,) As Double = GetFixedEndActions(dblDistribTransLoads, dblDistribAxialLoads, dblPointTransLoads, CulvOptions, CulvStructAnalysis).dblMLoads
        Dim dblMForces(,) As Double = GetMemberEndForces(CulvOptions, CulvStructAnalysis, CulvJointStiffness, dblMLoads).dblMForces

        For n1 = 0 To iNoOfMembers - 1 Step 1
            For n2 = 0 To 10 Step 1
                ' Declared inside the station loop, so each station gets a fresh array and no sums
                ' carry over.
                Dim dblTempForces(2)
                ' Axial forces
                For n3 = 0 To UBound(dblDistribAxialLoads, 2) Step 1

                    ' Axial loads starting beyond the station add nothing. A load the station lies
                    ' within adds q·L times the part already passed, and a load wholly passed adds
                    ' its full q·L·(e − s), all negated. The start axial force is subtracted after
                    ' the loop.
                    If n2 / 10 < dblDistribAxialLoads(n1, n3, 1) Then
                        dblTempForces(0) += 0
                    ElseIf n2 / 10 < dblDistribAxialLoads(n1, n3, 2) Then
                        dblTempForces(0) += -dblMembLength(n1) * dblDistribAxialLoads(n1, n3, 0) * (n2 / 10 - dblDistribAxialLoads(n1, n3, 1))
                    Else
                        dblTempForces(0) += -dblMembLength(n1) * dblDistribAxialLoads(n1, n3, 0) * (dblDistribAxialLoads(n1, n3, 2) - dblDistribAxialLoads(n1, n3, 1))
                    End If
                Next n3
                dblTempForces(0) += -dblMForces(n1, 0)

                ' Transverse forces
                For n3 = 0 To UBound(dblDistribTransLoads, 2) Step 1

                    ' A transverse load partly passed adds its average intensity over the passed
                    ' part times that length. The average runs from w1 to the value
                    ' arrFunc.Interpolate gives at the station. A wholly passed load adds ½(w1 +
                    ' w2)·L·c.
                    If n2 / 10 < dblDistribTransLoads(n1, n3, 1) Then
                        dblTempForces(1) += 0
                    ElseIf n2 / 10 < dblDistribTransLoads(n1, n3, 3) Then
                        dblTempForces(1) += -0.5 * dblMembLength(n1) * (dblDistribTransLoads(n1, n3, 0) + arrFunc.Interpolate(n2 / 10, dblDistribTransLoads(n1, n3, 1), dblDistribTransLoads(n1, n3, 3), dblDistribTransLoads(n1, n3, 0), dblDistribTransLoads(n1, n3, 2))) * (n2 / 10 - dblDistribTransLoads(n1, n3, 1))
                    Else
                        dblTempForces(1) += -0.5 * dblMembLength(n1) * (dblDistribTransLoads(n1, n3, 0) + dblDistribTransLoads(n1, n3, 2)) * (dblDistribTransLoads(n1, n3, 3) - dblDistribTransLoads(n1, n3, 1))
                    End If
                Next n3

                For n3 = 0 To UBound(dblPointTransLoads, 2) Step 1
                    ' A point load counts once the station reaches its position. The test is <, so
                    ' a load exactly at a station is already subtracted there.
                    If n2 / 10 < dblPointTransLoads(n1, n3, 1) Then
                        dblTempForces(1) += 0
                    Else
                        dblTempForces(1) += -dblPointTransLoads(n1, n3, 0)
                    End If
                Next n3

                ' The start shear is added last, giving shear = start shear − loads to the left.
                dblTempForces(1) += dblMForces(n1, 1)

                ' Bending forces
                For n3 = 0 To UBound(dblDistribTransLoads, 2) Step 1
                    ' The moment of a partly passed load about the station is a uniform part
                    ' w1·d²·L²/2 plus a triangular excess (w(x) − w1)·d²·L²/6, where d is the
                    ' passed fraction.
                    If n2 / 10 < dblDistribTransLoads(n1, n3, 1) Then
                        dblTempForces(2) += 0
                    ElseIf n2 / 10 < dblDistribTransLoads(n1, n3, 3) Then
                        dblTempForces(2) += (-0.5 * dblDistribTransLoads(n1, n3, 0) * (n2 / 10 - dblDistribTransLoads(n1, n3, 1)) ^ 2 * dblMembLength(n1) ^ 2) _
                                            - (1 / 6 * (arrFunc.Interpolate(n2 / 10, dblDistribTransLoads(n1, n3, 1), dblDistribTransLoads(n1, n3, 3), dblDistribTransLoads(n1, n3, 0), dblDistribTransLoads(n1, n3, 2)) - dblDistribTransLoads(n1, n3, 0)) * (n2 / 10 - dblDistribTransLoads(n1, n3, 1)) ^ 2 * dblMembLength(n1) ^ 2)
                    Else
                        ' For a wholly passed load, the uniform part acts at the load's middle and
                        ' the triangular excess ½(w2 − w1)·c·L acts at e − c/3. Each is multiplied
                        ' by its lever arm to the station.
                        dblTempForces(2) += (-dblDistribTransLoads(n1, n3, 0) * (dblDistribTransLoads(n1, n3, 3) - dblDistribTransLoads(n1, n3, 1)) * dblMembLength(n1) ^ 2 * ((n2 / 10) - 0.5 * (dblDistribTransLoads(n1, n3, 3) + dblDistribTransLoads(n1, n3, 1)))) _
                                            - (0.5 * (dblDistribTransLoads(n1, n3, 2) - dblDistribTransLoads(n1, n3, 0)) * (dblDistribTransLoads(n1, n3, 3) - dblDistribTransLoads(n1, n3, 1)) * dblMembLength(n1) ^ 2 * ((n2 / 10) - dblDistribTransLoads(n1, n3, 3) + (1 / 3 * (dblDistribTransLoads(n1, n3, 3) - dblDistribTransLoads(n1, n3, 1)))))
                    End If
                Next n3

                For n3 = 0 To UBound(dblPointTransLoads, 2) Step 1

                    If n2 / 10 < dblPointTransLoads(n1, n3, 1) Then
                        dblTempForces(2) += 0
                    Else
                        ' The point load moment is P times its distance behind the station.
                        dblTempForces(2) += -(dblPointTransLoads(n1, n3, 0) * (n2 / 10 - dblPointTransLoads(n1, n3, 1)) * dblMembLength(n1))
                    End If
                Next n3
                ' Adds the start moment with its sign flipped, plus the start shear times the
                ' distance from the start. Example: w = 2 over L = 6 with start shear 6 and start
                ' moment 6. At station 0.5 the load gives −9 and this line −6 + 18, total 3, the
                ' fixed-fixed midspan value wL²/24.
                dblTempForces(2) += (-dblMForces(n1, 2) + dblMForces(n1, 1) * n2 / 10 * dblMembLength(n1))
                'Set array values as a ratio of membLength... relative to member start.
                'Accuracy set at 1x10^10
                For n3 = 0 To 2 Step 1
                    ' Rounds to ten decimal places (Math.Round defaults to rounding half to even),
                    ' so floating residues such as 1e-12 report as 0.
                    dblSectionForces(n1, n2, n3) = (Math.Round(dblTempForces(n3) * 10 ^ 10)) / 10 ^ 10
                Next n3
            Next n2
        Next n1

        Dim rtrnGetSectionForces As New cls_rtrnGetSectionForces
        rtrnGetSectionForces.dblSectionForces = dblSectionForces

        Return rtrnGetSectionForces

    End Function

#End Region

End Module
