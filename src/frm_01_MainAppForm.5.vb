' Builds a fixed library of axle-load vehicles for the culvert and passes geometry and
' reinforcement data to the calculation routines. CreateNewVehicleList replaces
' TheCulvert.VehicleList with a fresh keyed collection. It then fills the collection, in a fixed
' order, with preset vehicles whose axle weights and spacings are hard-coded. AutoDesign and
' DesignCheck both first move focus away from the active control of the active MDI child, then run
' CalcCode.ConvertInput on TheCulvert before any other CalcCode call. AutoDesign starts from an
' empty reinforcement table and runs CalcCode.Main. DesignCheck writes the caller's geometry and
' reinforcement into TheCulvert and returns the table that CalcCode.RunDesignCheck produces, and
' because all three work on the shared TheCulvert object, their changes remain after they return.
Imports System.Math
Partial Public Class frm_01_MainAppForm
    Inherits Form

#Region " Declarations "

#End Region

#Region " Create Vehicle List "

    ''' <summary>
    ''' Fills TheCulvert.VehicleList with 21 preset vehicles using one recipe for each: a new
    ''' cls_Vehicle, its name, flags, axle count and type string, then its weights and spacings,
    ''' then an Add keyed by name. Every entry sets iNoOfAxles weights at indices 0 to iNoOfAxles-1
    ''' and one fewer spacings at indices 0 to iNoOfAxles-2. For example, the SU4 Truck has 4
    ''' weights and 3 spacings, so a new entry must follow the same count rule.
    ''' </summary>
    Private Sub CreateNewVehicleList()

        ' Assigning a new Collection drops whatever list was there, so calling this again rebuilds
        ' the list instead of raising an ArgumentException on the first duplicate key. VB
        ' Collection keys are case-insensitive, and items come back in Add order starting at index
        ' 1.
        TheCulvert.VehicleList = New Collection
        ' iItem is re-created with New before each vehicle, so every Add receives its own object.
        ' iCodeVeh is pointed at iItem inside each With block, and the axle arrays are filled
        ' through it.
        Dim iItem As New cls_Vehicle
        Dim iCodeVeh As cls_Vehicle

        'HL-93 Truck
        iItem.strVehicleName = "HL93 Truck"
        ' Only the first four vehicles set bIsCodeVehicle to True and use the "Design" type
        ' string. bIsLiveLoadItem is True only for this truck and the tandem that follows, while
        ' bIsInternalVehicle is True for every entry in the list.
        iItem.bIsCodeVehicle = True
        iItem.iNoOfAxles = 3
        iItem.strVehicleType = "Design"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = True
        With iItem
            iCodeVeh = iItem
            ' Weights of 8 + 32 + 32 give 72 in total over a wheelbase of 14 + 14 = 28. The HS20
            ' Truck later repeats these exact numbers and differs only in having bIsLiveLoadItem
            ' set to False.
            iCodeVeh.dblAxleWeightsIO(0) = 8.0
            iCodeVeh.dblAxleWeightsIO(1) = 32.0
            iCodeVeh.dblAxleWeightsIO(2) = 32.0
            iCodeVeh.dblAxleSpacingIO(0) = 14
            iCodeVeh.dblAxleSpacingIO(1) = 14
        End With
        ' The key is the display name, so names must stay unique across all entries, and lookups
        ' by name must use the same text as strVehicleName.
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'HL-93 Tandem
        iItem = New cls_Vehicle
        iItem.strVehicleName = "HL93 Tandem"
        iItem.bIsCodeVehicle = True
        iItem.iNoOfAxles = 2
        iItem.strVehicleType = "Design"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = True
        With iItem
            iCodeVeh = iItem
            ' Two equal axles of 25 at spacing 4 total 50. The HS20 Alternate Military below has
            ' the same layout with 24 per axle, for a total of 48.
            iCodeVeh.dblAxleWeightsIO(0) = 25.0
            iCodeVeh.dblAxleWeightsIO(1) = 25.0
            iCodeVeh.dblAxleSpacingIO(0) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'HS-20 Truck
        iItem = New cls_Vehicle
        iItem.strVehicleName = "HS20 Truck"
        iItem.bIsCodeVehicle = True
        iItem.iNoOfAxles = 3
        iItem.strVehicleType = "Design"
        iItem.bIsInternalVehicle = True
        ' This False value is what separates this entry from HL93 Truck, since its weights and
        ' spacings match exactly.
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 8.0
            iCodeVeh.dblAxleWeightsIO(1) = 32.0
            iCodeVeh.dblAxleWeightsIO(2) = 32.0
            iCodeVeh.dblAxleSpacingIO(0) = 14
            iCodeVeh.dblAxleSpacingIO(1) = 14
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)


        'HS-20 Alternate Military
        iItem = New cls_Vehicle
        iItem.strVehicleName = "HS20 Alternate Military"
        iItem.bIsCodeVehicle = True
        iItem.iNoOfAxles = 2
        iItem.strVehicleType = "Design"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 24.0
            iCodeVeh.dblAxleWeightsIO(1) = 24.0
            iCodeVeh.dblAxleSpacingIO(0) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'SU-4 Truck
        iItem = New cls_Vehicle
        iItem.strVehicleName = "SU4 Truck"
        ' From SU4 Truck through Type 5-2, bIsCodeVehicle is False and strVehicleType is "Legal".
        ' The list therefore holds three groups in order: Design, Legal, Permit.
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 4
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            ' The weights total 12 + 8 + 17 + 17 = 54. SU5 to SU8 grow by adding axles at spacing
            ' 4 behind a first spacing of 10 (6 for SU8), so each added axle needs both a weight
            ' and its matching spacing slot.
            iCodeVeh.dblAxleWeightsIO(0) = 12.0
            iCodeVeh.dblAxleWeightsIO(1) = 8.0
            iCodeVeh.dblAxleWeightsIO(2) = 17.0
            iCodeVeh.dblAxleWeightsIO(3) = 17.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'SU-5 Truck
        iItem = New cls_Vehicle
        iItem.strVehicleName = "SU5 Truck"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 5
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 12.0
            iCodeVeh.dblAxleWeightsIO(1) = 8.0
            iCodeVeh.dblAxleWeightsIO(2) = 8.0
            iCodeVeh.dblAxleWeightsIO(3) = 17.0
            iCodeVeh.dblAxleWeightsIO(4) = 17.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            iCodeVeh.dblAxleSpacingIO(3) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'SU-6 Truck
        iItem = New cls_Vehicle
        iItem.strVehicleName = "SU6 Truck"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 6
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 11.5
            iCodeVeh.dblAxleWeightsIO(1) = 8.0
            iCodeVeh.dblAxleWeightsIO(2) = 8.0
            iCodeVeh.dblAxleWeightsIO(3) = 17.0
            iCodeVeh.dblAxleWeightsIO(4) = 17.0
            iCodeVeh.dblAxleWeightsIO(5) = 8.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            iCodeVeh.dblAxleSpacingIO(3) = 4
            iCodeVeh.dblAxleSpacingIO(4) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'SU-7 Truck
        iItem = New cls_Vehicle
        iItem.strVehicleName = "SU7 Truck"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 7
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 11.5
            iCodeVeh.dblAxleWeightsIO(1) = 8.0
            iCodeVeh.dblAxleWeightsIO(2) = 8.0
            iCodeVeh.dblAxleWeightsIO(3) = 17.0
            iCodeVeh.dblAxleWeightsIO(4) = 17.0
            iCodeVeh.dblAxleWeightsIO(5) = 8.0
            iCodeVeh.dblAxleWeightsIO(6) = 8.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            iCodeVeh.dblAxleSpacingIO(3) = 4
            iCodeVeh.dblAxleSpacingIO(4) = 4
            iCodeVeh.dblAxleSpacingIO(5) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'SU-8 Truck
        iItem = New cls_Vehicle
        iItem.strVehicleName = "SU8 Truck"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 8
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            ' SU8 is the only SU entry with a first weight of 6.0 and a first spacing of 6. Its
            ' weights total 6 + 8 + 8 + 17 + 17 + 8 + 8 + 8 = 80.
            iCodeVeh.dblAxleWeightsIO(0) = 6.0
            iCodeVeh.dblAxleWeightsIO(1) = 8.0
            iCodeVeh.dblAxleWeightsIO(2) = 8.0
            iCodeVeh.dblAxleWeightsIO(3) = 17.0
            iCodeVeh.dblAxleWeightsIO(4) = 17.0
            iCodeVeh.dblAxleWeightsIO(5) = 8.0
            iCodeVeh.dblAxleWeightsIO(6) = 8.0
            ' Index 7 is the highest weight slot written anywhere here (the 156 kip 8-Axle also
            ' writes it), and spacing index 6 is the highest spacing slot. The arrays that
            ' cls_Vehicle provides must reach at least those bounds, or these writes throw
            ' IndexOutOfRangeException.
            iCodeVeh.dblAxleWeightsIO(7) = 8.0
            iCodeVeh.dblAxleSpacingIO(0) = 6
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            iCodeVeh.dblAxleSpacingIO(3) = 4
            iCodeVeh.dblAxleSpacingIO(4) = 4
            iCodeVeh.dblAxleSpacingIO(5) = 4
            iCodeVeh.dblAxleSpacingIO(6) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'Type4
        iItem = New cls_Vehicle
        iItem.strVehicleName = "Type 4"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 4
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 12.5
            iCodeVeh.dblAxleWeightsIO(1) = 14.0
            iCodeVeh.dblAxleWeightsIO(2) = 14.0
            iCodeVeh.dblAxleWeightsIO(3) = 14.0
            iCodeVeh.dblAxleSpacingIO(0) = 11
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'Type3S3A
        iItem = New cls_Vehicle
        iItem.strVehicleName = "Type 3S3A"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 6
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 12.0
            iCodeVeh.dblAxleWeightsIO(1) = 13.0
            iCodeVeh.dblAxleWeightsIO(2) = 13.0
            iCodeVeh.dblAxleWeightsIO(3) = 14.0
            iCodeVeh.dblAxleWeightsIO(4) = 14.0
            iCodeVeh.dblAxleWeightsIO(5) = 14.0
            iCodeVeh.dblAxleSpacingIO(0) = 11
            iCodeVeh.dblAxleSpacingIO(1) = 4
            ' The spacing of 20 at index 2 makes the long gap. The total length is 11 + 4 + 20 + 4
            ' + 4 = 43, and the weights total 12 + 13 + 13 + 14 + 14 + 14 = 80.
            iCodeVeh.dblAxleSpacingIO(2) = 20
            iCodeVeh.dblAxleSpacingIO(3) = 4
            iCodeVeh.dblAxleSpacingIO(4) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'Type3-3
        iItem = New cls_Vehicle
        iItem.strVehicleName = "Type 3-3"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 6
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 14.5
            iCodeVeh.dblAxleWeightsIO(1) = 12.0
            iCodeVeh.dblAxleWeightsIO(2) = 12.0
            iCodeVeh.dblAxleWeightsIO(3) = 13.5
            iCodeVeh.dblAxleWeightsIO(4) = 14.0
            iCodeVeh.dblAxleWeightsIO(5) = 14.0
            ' The weights total 14.5 + 12 + 12 + 13.5 + 14 + 14 = 80 over a length of 15 + 4 + 10
            ' + 10 + 4 = 43, the same totals as Type 3S3A with a different distribution.
            iCodeVeh.dblAxleSpacingIO(0) = 15
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 10
            iCodeVeh.dblAxleSpacingIO(3) = 10
            iCodeVeh.dblAxleSpacingIO(4) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'Type3S3B
        iItem = New cls_Vehicle
        iItem.strVehicleName = "Type 3S3B"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 6
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 12.0
            iCodeVeh.dblAxleWeightsIO(1) = 17.0
            iCodeVeh.dblAxleWeightsIO(2) = 17.0
            iCodeVeh.dblAxleWeightsIO(3) = 10.0
            iCodeVeh.dblAxleWeightsIO(4) = 17.0
            iCodeVeh.dblAxleWeightsIO(5) = 17.0
            iCodeVeh.dblAxleSpacingIO(0) = 12
            iCodeVeh.dblAxleSpacingIO(1) = 4
            ' The weights total 12 + 17 + 17 + 10 + 17 + 17 = 90, and the length is 12 + 4 + 33 +
            ' 7 + 4 = 60, the longest gap among the Legal entries.
            iCodeVeh.dblAxleSpacingIO(2) = 33
            iCodeVeh.dblAxleSpacingIO(3) = 7
            iCodeVeh.dblAxleSpacingIO(4) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'Type4S3
        iItem = New cls_Vehicle
        iItem.strVehicleName = "Type 4S3"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 7
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 12.0
            iCodeVeh.dblAxleWeightsIO(1) = 14.0
            iCodeVeh.dblAxleWeightsIO(2) = 14.0
            iCodeVeh.dblAxleWeightsIO(3) = 14.0
            iCodeVeh.dblAxleWeightsIO(4) = 14.0
            iCodeVeh.dblAxleWeightsIO(5) = 14.0
            iCodeVeh.dblAxleWeightsIO(6) = 14.0
            iCodeVeh.dblAxleSpacingIO(0) = 12
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            ' The weights total 12 + 6 × 14 = 96 over a length of 12 + 4 + 4 + 34 + 4 + 4 = 62.
            iCodeVeh.dblAxleSpacingIO(3) = 34
            iCodeVeh.dblAxleSpacingIO(4) = 4
            iCodeVeh.dblAxleSpacingIO(5) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'Type5-2
        iItem = New cls_Vehicle
        iItem.strVehicleName = "Type 5-2"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 7
        iItem.strVehicleType = "Legal"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 12.0
            iCodeVeh.dblAxleWeightsIO(1) = 8.0
            iCodeVeh.dblAxleWeightsIO(2) = 8.0
            iCodeVeh.dblAxleWeightsIO(3) = 17.0
            iCodeVeh.dblAxleWeightsIO(4) = 17.0
            iCodeVeh.dblAxleWeightsIO(5) = 17.0
            iCodeVeh.dblAxleWeightsIO(6) = 17.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            iCodeVeh.dblAxleSpacingIO(3) = 4
            ' The weights total 12 + 8 + 8 + 4 × 17 = 96 over a length of 10 + 4 + 4 + 4 + 28 + 12
            ' = 62, the same totals as Type 4S3.
            iCodeVeh.dblAxleSpacingIO(4) = 28
            iCodeVeh.dblAxleSpacingIO(5) = 12
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        '90kip 6-Axle
        iItem = New cls_Vehicle
        iItem.strVehicleName = "90 kip 6-Axle"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 6
        ' The Permit group starts here. The weights below total 8 + 14 + 14 + 18 + 18 + 18 = 90,
        ' which matches the number in the name and gives a quick check when editing any weight in
        ' this group.
        iItem.strVehicleType = "Permit"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 8.0
            iCodeVeh.dblAxleWeightsIO(1) = 14.0
            iCodeVeh.dblAxleWeightsIO(2) = 14.0
            iCodeVeh.dblAxleWeightsIO(3) = 18.0
            iCodeVeh.dblAxleWeightsIO(4) = 18.0
            iCodeVeh.dblAxleWeightsIO(5) = 18.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 30
            iCodeVeh.dblAxleSpacingIO(3) = 4
            iCodeVeh.dblAxleSpacingIO(4) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        '136kip 7-Axle (A)
        iItem = New cls_Vehicle
        iItem.strVehicleName = "136 kip (A) 7-Axle"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 7
        iItem.strVehicleType = "Permit"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            ' 16 + 6 × 20 = 136, which matches the name. The (B) entry below has identical
            ' weights.
            iCodeVeh.dblAxleWeightsIO(0) = 16.0
            iCodeVeh.dblAxleWeightsIO(1) = 20.0
            iCodeVeh.dblAxleWeightsIO(2) = 20.0
            iCodeVeh.dblAxleWeightsIO(3) = 20.0
            iCodeVeh.dblAxleWeightsIO(4) = 20.0
            iCodeVeh.dblAxleWeightsIO(5) = 20.0
            iCodeVeh.dblAxleWeightsIO(6) = 20.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            iCodeVeh.dblAxleSpacingIO(3) = 30
            iCodeVeh.dblAxleSpacingIO(4) = 4
            iCodeVeh.dblAxleSpacingIO(5) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        '136kip 7-Axle (B)
        iItem = New cls_Vehicle
        iItem.strVehicleName = "136 kip (B) 7-Axle"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 7
        iItem.strVehicleType = "Permit"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 16.0
            iCodeVeh.dblAxleWeightsIO(1) = 20.0
            iCodeVeh.dblAxleWeightsIO(2) = 20.0
            iCodeVeh.dblAxleWeightsIO(3) = 20.0
            iCodeVeh.dblAxleWeightsIO(4) = 20.0
            iCodeVeh.dblAxleWeightsIO(5) = 20.0
            iCodeVeh.dblAxleWeightsIO(6) = 20.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            ' (A) and (B) differ only in where the spacing of 30 sits: index 3 in (A) and index 2
            ' in (B). Both sum to 56, so totals alone cannot tell them apart.
            iCodeVeh.dblAxleSpacingIO(2) = 30
            iCodeVeh.dblAxleSpacingIO(3) = 4
            iCodeVeh.dblAxleSpacingIO(4) = 4
            iCodeVeh.dblAxleSpacingIO(5) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        '156kip 8-Axle
        iItem = New cls_Vehicle
        iItem.strVehicleName = "156 kip 8-Axle"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 8
        iItem.strVehicleType = "Permit"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            ' 16 + 7 × 20 = 156. The spacings follow (A) with one more 4 added at the end, giving
            ' a length of 10 + 4 + 4 + 30 + 4 + 4 + 4 = 60.
            iCodeVeh.dblAxleWeightsIO(0) = 16.0
            iCodeVeh.dblAxleWeightsIO(1) = 20.0
            iCodeVeh.dblAxleWeightsIO(2) = 20.0
            iCodeVeh.dblAxleWeightsIO(3) = 20.0
            iCodeVeh.dblAxleWeightsIO(4) = 20.0
            iCodeVeh.dblAxleWeightsIO(5) = 20.0
            iCodeVeh.dblAxleWeightsIO(6) = 20.0
            iCodeVeh.dblAxleWeightsIO(7) = 20.0
            iCodeVeh.dblAxleSpacingIO(0) = 10
            iCodeVeh.dblAxleSpacingIO(1) = 4
            iCodeVeh.dblAxleSpacingIO(2) = 4
            iCodeVeh.dblAxleSpacingIO(3) = 30
            iCodeVeh.dblAxleSpacingIO(4) = 4
            iCodeVeh.dblAxleSpacingIO(5) = 4
            iCodeVeh.dblAxleSpacingIO(6) = 4
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'EV2 SU
        iItem = New cls_Vehicle
        iItem.strVehicleName = "EV2"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 2
        iItem.strVehicleType = "Permit"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            ' EV2 totals 24 + 33.5 = 57.5 at spacing 15. EV3 below keeps the front axle and the
            ' first spacing of 15, then splits the rear into two axles of 31 spaced 4 apart, for a
            ' total of 86.
            iCodeVeh.dblAxleWeightsIO(0) = 24.0
            iCodeVeh.dblAxleWeightsIO(1) = 33.5
            iCodeVeh.dblAxleSpacingIO(0) = 15
        End With
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

        'EV3 SU
        iItem = New cls_Vehicle
        iItem.strVehicleName = "EV3"
        iItem.bIsCodeVehicle = False
        iItem.iNoOfAxles = 3
        iItem.strVehicleType = "Permit"
        iItem.bIsInternalVehicle = True
        iItem.bIsLiveLoadItem = False
        With iItem
            iCodeVeh = iItem
            iCodeVeh.dblAxleWeightsIO(0) = 24.0
            iCodeVeh.dblAxleWeightsIO(1) = 31.0
            iCodeVeh.dblAxleWeightsIO(2) = 31.0
            iCodeVeh.dblAxleSpacingIO(0) = 15
            iCodeVeh.dblAxleSpacingIO(1) = 4
        End With
        ' This is the last Add, leaving 21 entries. Any entry added after it needs a name not
        ' already used as a key.
        TheCulvert.VehicleList.Add(iItem, iItem.strVehicleName)

    End Sub

#End Region

#Region " Perform Automated Design "

#Disable Warning IDE0003 ' Remove qualification
    ''' <summary>
    ''' Runs the full automatic design on TheCulvert. Any previous reinforcement table is replaced
    ''' by a new cls_ReinfTable first, so nothing from an earlier run reaches CalcCode.Main through
    ''' ReinfTable.
    ''' </summary>
    Public Sub AutoDesign()
#Enable Warning IDE0003 ' Remove qualification

        '''Refocus to remove focus from anything in obstacle control for Enter Clicker event
        Dim FrmHold As Form = ActiveMdiChild
        ' Requires an active MDI child. If ActiveMdiChild is Nothing, then FrmHold is Nothing and
        ' reading ActiveControl throws NullReferenceException before any calculation runs.
        Dim CntrlHold As Control = FrmHold.ActiveControl
        ' This runs before TheCulvert is touched, so the refocus happens ahead of ConvertInput
        ' reading its data.
        RefocusCurrentControl(FrmHold, CntrlHold)

        TheCulvert.ReinfTable = New cls_ReinfTable
        ' ConvertInput must come before Main. Both receive the same shared TheCulvert, so Main
        ' works from whatever ConvertInput left there.
        CalcCode.ConvertInput(TheCulvert)
        CalcCode.Main(TheCulvert)

    End Sub

#Disable Warning IDE0003 ' Remove qualification
    ''' <summary>
    ''' Checks a geometry and reinforcement chosen by the caller instead of designing one. Eight
    ''' geometry fields are copied onto TheCulvert.Geometry, and MyReinfTable is stored on
    ''' TheCulvert, so both stay in place after the function returns.
    ''' </summary>
    Public Function DesignCheck(ByVal MyGeometry As cls_Geometry, ByVal MyReinfTable As cls_ReinfTable) As cls_ReinfTable
#Enable Warning IDE0003 ' Remove qualification

        '''Refocus to remove focus from anything in obstacle control for Enter Clicker event
        Dim FrmHold As Form = ActiveMdiChild
        ' The same precondition as in AutoDesign applies: with no active MDI child, this line
        ' throws before the geometry is copied.
        Dim CntrlHold As Control = FrmHold.ActiveControl
        RefocusCurrentControl(FrmHold, CntrlHold)

        ' The caller's table becomes TheCulvert.ReinfTable, unlike AutoDesign, which starts from a
        ' new one.
        TheCulvert.ReinfTable = MyReinfTable
        ' The values are copied field by field into the existing Geometry object instead of
        ' replacing it, so Geometry fields not listed here keep their previous values.
        TheCulvert.Geometry.dblFillDepthIO = MyGeometry.dblFillDepthIO
        TheCulvert.Geometry.iNoOfCells = MyGeometry.iNoOfCells
        TheCulvert.Geometry.dblCellSpanIO = MyGeometry.dblCellSpanIO
        TheCulvert.Geometry.dblCellHeightIO = MyGeometry.dblCellHeightIO
        TheCulvert.Geometry.dblSlabThick = MyGeometry.dblSlabThick
        TheCulvert.Geometry.dblFloorThick = MyGeometry.dblFloorThick
        TheCulvert.Geometry.dblExtWallThick = MyGeometry.dblExtWallThick
        TheCulvert.Geometry.dblIntWallThick = MyGeometry.dblIntWallThick
        ' ConvertInput runs after the geometry copy so it works from the new values. Calling it
        ' before the copy would convert the previous geometry.
        CalcCode.ConvertInput(TheCulvert)
        Dim iResults As New cls_ReinfTable
        ' The cls_ReinfTable created on the line above is replaced at once by the value
        ' RunDesignCheck returns, so the function hands back exactly what that call produces.
        iResults = CalcCode.RunDesignCheck(TheCulvert)
        Return iResults


    End Function

#End Region


End Class
