' Holds plain data objects for a box culvert program: application file paths, project
' identification text, culvert geometry, and a container, Classes, that creates one instance of
' every input, load, design, report and rating object when it is built. No code here computes
' anything. Each constructor only seeds starting values, so a new object can be read before any
' input is entered. The container's members are public fields, so any of them can be replaced
' outright with another instance.
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks
''' <summary>
''' Remembers the files in use and the folder to start file dialogs in.
''' </summary>
Public Class cls_ApplicationInformation
    Public Property VehicleFile As String
    Public Property ProjectFile As String
    Public Property ReportFile As String
    Public Property LastDirectoryForFileAccess As String
    Public Sub New()
        ' Starts in the current user's Documents folder, so the first file dialog opens somewhere
        ' that exists before any file has been chosen.
        Me.LastDirectoryForFileAccess = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Me.VehicleFile = ""
        Me.ProjectFile = ""
        Me.ReportFile = ""
    End Sub
End Class

''' <summary>
''' Text that identifies the project; every property is set to an empty string rather than left as
''' Nothing, so string operations on a fresh instance do not fail on null.
''' </summary>
Public Class cls_ProjectInfo
    Public Property strProjectNum As String
    Public Property strCounty As String
    Public Property strDesignNum As String
    Public Property strRouteNum As String
    Public Property strFeatureCrossed As String
    Public Property strDesignedBy As String
    Public Property strComments As String
    Public Sub New()
        Me.strProjectNum = ""
        Me.strCounty = ""
        Me.strDesignNum = ""
        Me.strRouteNum = ""
        Me.strFeatureCrossed = ""
        Me.strDesignedBy = ""
        Me.strComments = ""
    End Sub
End Class

''' <summary>
''' Every field is created with New at construction, so none is Nothing until it is reassigned.
''' </summary>
Public Class Classes
    Public ProjectInfo As New cls_ProjectInfo
    Public Geometry As New cls_Geometry
    Public XSArea As New cls_XSArea
    Public StructAnalysis As New cls_StructAnalysis
    Public JointStiffness As New cls_JointStiffness
    Public Materials As New cls_Materials
    Public MembLoadsDC As New cls_MembLoadsDC
    Public MembLoadsDW As New cls_MembLoadsDW
    Public MembLoadsEV As New cls_MembLoadsEV
    Public MembLoadsEH As New cls_MembLoadsEH
    Public MembLoadsWA As New cls_MembLoadsWA
    Public MembLoadsLS As New cls_MembLoadsLS
    Public SectionForces As New cls_SectionForces
    Public PercentIM As New cls_rtrnGetPercentIM
    Public CulvertOptions As New cls_CulvOptions
    Public LiveLoad As New cls_LiveLoad
    Public ConcreteCover As New cls_ConcreteCover
    Public LoadFactors As New cls_LoadFactors
    ''' <summary>
    ''' An untyped Visual Basic Collection, which holds Object items and is indexed from 1, so
    ''' readers must cast each item they take out.
    ''' </summary>
    Public VehicleList As New Collection
    Public SlabDesign As New cls_SlabDesign
    Public FloorDesign As New cls_FloorDesign
    Public ExtWallDesign As New cls_ExtWallDesign
    Public IntWallDesign As New cls_IntWallDesign
    Public ReinfTable As New cls_ReinfTable
    ''' <summary>
    ''' Both report lists are untyped Collections, unlike the four check and rating reports below,
    ''' which are single cls_Report objects.
    ''' </summary>
    Public LongDesignReports As New Collection
    Public ShortDesignReports As New Collection
    Public LongCheckReport As New cls_Report
    Public ShortCheckReport As New cls_Report
    Public LongRatingReport As New cls_Report
    Public ShortRatingReport As New cls_Report
    Public ResistFactors As New cls_ResistFactors
    ''' <summary>
    ''' Fourteen separate cls_RatingReinf objects, one for each named slab, floor and wall location,
    ''' rather than a keyed collection.
    ''' </summary>
    Public SlabRatingTopCorner As New cls_RatingReinf
    Public SlabRatingTopLtWall As New cls_RatingReinf
    Public SlabRatingTopRtWall As New cls_RatingReinf
    Public SlabRatingBtmExt As New cls_RatingReinf
    Public SlabRatingBtmInt As New cls_RatingReinf
    Public FloorRatingBtmCorner As New cls_RatingReinf
    Public FloorRatingBtmLtWall As New cls_RatingReinf
    Public FloorRatingBtmRtWall As New cls_RatingReinf
    Public FloorRatingTopExt As New cls_RatingReinf
    Public FloorRatingTopInt As New cls_RatingReinf
    Public ExtWallRatingTopCorner As New cls_RatingReinf
    Public ExtWallRatingBtmCorner As New cls_RatingReinf
    Public ExtWallRatingMidHeight As New cls_RatingReinf
    Public IntWallRating As New cls_RatingReinf

End Class

''' <summary>
''' Most values come in pairs: a property with the IO suffix and one of the same name without it;
''' the constructor seeds only the IO member of each pair.
''' </summary>
Public Class cls_Geometry
    'Culvert Geometry Inputs
    Public Property iNoOfCells As Integer
    Public Property dblCellSpanIO As Double
    Public Property dblCellHeightIO As Double
    Public Property dblCellSpan As Double
    Public Property dblCellHeight As Double
    Public Property dblTroughHeight As Double
    Public Property dblTroughLength As Double
    Public Property dblTroughTaperLength As Double
    Public Property dblFloorExtension As Double
    Public Property dblSlabThick As Double
    Public Property dblMinSlabThick As Double
    Public Property dblFloorThick As Double
    Public Property dblMinFloorThick As Double
    Public Property dblExtWallThick As Double
    Public Property dblMinExtWallThick As Double
    Public Property dblIntWallThick As Double
    Public Property dblMinIntWallThick As Double
    Public Property dblIntegralWearThick As Double
    Public Property dblMudMatThick As Double
    Public Property dblHaunch As Double
    Public Property dblPvmtThick As Double


    'Soil
    Public Property dblFillDepthIO As Double
    Public Property dblFillDepth As Double
    Public Property dblWaterHeadIO As Double
    Public Property dblWaterHead As Double

    'Structure Length
    Public Property dblBarrelLengthIO As Double
    Public Property dblBarrelLength As Double


    'Miscellaneous
    Public Property dblMinFillHeightIO As Double
    Public Property dblMinFillHeight As Double
    Public Property dblMaxFillHeightIO As Double
    Public Property dblMaxFillHeight As Double
    Public Property dblIncFillHeightIO As Double
    Public Property dblIncFillHeight As Double
    Public Property dblMaxMembThick As Double


    ''' <summary>
    ''' Properties not set here keep the Double default of 0, including dblCellSpan, dblCellHeight,
    ''' dblBarrelLength, dblFillDepth, every working member thickness and every fill height without
    ''' the IO suffix.
    ''' </summary>
    Public Sub New()
        'Culvert Geometry Inputs
        Me.iNoOfCells = 1
        Me.dblCellSpanIO = 3.0
        Me.dblCellHeightIO = 3.0
        Me.dblBarrelLengthIO = 38.0
        Me.dblMinSlabThick = 8.0
        Me.dblMinFloorThick = 10.0
        Me.dblMinExtWallThick = 9.0
        Me.dblMinIntWallThick = 9.0
        ' Zero by default, so no integral wearing thickness is assumed unless it is entered.
        Me.dblIntegralWearThick = 0.0
        Me.dblMudMatThick = 2.0
        Me.dblHaunch = 6.0
        Me.dblTroughHeight = 4.0
        Me.dblTroughLength = 4.0
        Me.dblTroughTaperLength = 6.0
        Me.dblFloorExtension = 3.0
        Me.dblPvmtThick = 10.0
        'Soil
        Me.dblWaterHeadIO = 0.0
        'Miscellaneous
        Me.dblMinFillHeightIO = 0.0
        ' With these defaults the fill height range runs from 0 to 55 in increments of 2.
        Me.dblMaxFillHeightIO = 55.0
        Me.dblIncFillHeightIO = 2.0
        ' Set above every default minimum thickness (8, 10, 9 and 9), so the defaults leave a
        ' range between each minimum and this maximum.
        Me.dblMaxMembThick = 36.0
    End Sub
End Class
