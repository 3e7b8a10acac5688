''' <summary>
''' Holds the load factors as plain settable Double properties, one per limit state, load type and
''' bound, so that other code can read one value by name. The constructor fills every property with
''' a nonzero default, and there is no other constructor, so a new instance never exposes the Double
''' default of 0. Setters accept any value, so a caller can override one factor after construction
''' without affecting the others. The properties fall into LRFD groups (Strength 1, Strength 2,
''' Service 1), exposure factors, an LFR group and an LRFR group, each with its own independent
''' copies.
''' </summary>
Public Class cls_LoadFactors


    ''' <summary>
    ''' Each permanent-load type under Strength 1 and Strength 2 has a Max/Min pair of Gamma values,
    ''' and each Gamma has its own Eta, so four values describe one load type in one limit state.
    ''' </summary>
    Public Property dblStrength1_DC_MaxGamma() As Double
    Public Property dblStrength1_DC_MinGamma() As Double
    Public Property dblStrength1_DC_MaxEta() As Double
    Public Property dblStrength1_DC_MinEta() As Double

    Public Property dblStrength2_DC_MaxGamma() As Double
    Public Property dblStrength2_DC_MinGamma() As Double
    Public Property dblStrength2_DC_MaxEta() As Double
    Public Property dblStrength2_DC_MinEta() As Double

    ''' <summary>
    ''' Service 1 has one Gamma per load type and no Eta or Max/Min split, so any code reading it
    ''' has no bound to choose.
    ''' </summary>
    Public Property dblService1_DC_Gamma() As Double

    'Wearing Surfaces and Utilities
    '--------------------------------------------------------
    Public Property dblStrength1_DW_MaxGamma() As Double
    Public Property dblStrength1_DW_MinGamma() As Double
    Public Property dblStrength1_DW_MaxEta() As Double
    Public Property dblStrength1_DW_MinEta() As Double

    Public Property dblStrength2_DW_MaxGamma() As Double
    Public Property dblStrength2_DW_MinGamma() As Double
    Public Property dblStrength2_DW_MaxEta() As Double
    Public Property dblStrength2_DW_MinEta() As Double

    Public Property dblService1_DW_Gamma() As Double

    'Earth
    '--------------------------------------------------------
    Public Property dblStrength1_EH_MaxGamma() As Double
    Public Property dblStrength1_EH_MinGamma() As Double
    Public Property dblStrength1_EH_MaxEta() As Double
    Public Property dblStrength1_EH_MinEta() As Double

    Public Property dblStrength2_EH_MaxGamma() As Double
    Public Property dblStrength2_EH_MinGamma() As Double
    Public Property dblStrength2_EH_MaxEta() As Double
    Public Property dblStrength2_EH_MinEta() As Double

    Public Property dblService1_EH_Gamma() As Double

    Public Property dblStrength1_EV_MaxGamma() As Double
    Public Property dblStrength1_EV_MinGamma() As Double
    Public Property dblStrength1_EV_MaxEta() As Double
    Public Property dblStrength1_EV_MinEta() As Double

    Public Property dblStrength2_EV_MaxGamma() As Double
    Public Property dblStrength2_EV_MinGamma() As Double
    Public Property dblStrength2_EV_MaxEta() As Double
    Public Property dblStrength2_EV_MinEta() As Double

    Public Property dblService1_EV_Gamma() As Double

    ''' <summary>
    ''' LLIM, LS and WA keep a single Gamma and a single Eta per strength state rather than the
    ''' Max/Min pairs used for the permanent loads.
    ''' </summary>
    Public Property dblStrength1_LLIM_Gamma() As Double
    Public Property dblStrength1_LLIM_Eta() As Double

    Public Property dblStrength2_LLIM_Gamma() As Double
    Public Property dblStrength2_LLIM_Eta() As Double

    Public Property dblService1_LLIM_Gamma() As Double

    Public Property dblStrength1_LS_Gamma() As Double
    Public Property dblStrength1_LS_Eta() As Double

    Public Property dblStrength2_LS_Gamma() As Double
    Public Property dblStrength2_LS_Eta() As Double

    Public Property dblService1_LS_Gamma() As Double

    'Water Load
    '--------------------------------------------------------
    Public Property dblStrength1_WA_Gamma() As Double
    Public Property dblStrength1_WA_Eta() As Double

    'Strength 2
    Public Property dblStrength2_WA_Gamma() As Double
    Public Property dblStrength2_WA_Eta() As Double

    Public Property dblService1_WA_Gamma() As Double

    'Exposure Factors
    '--------------------------------------------------------
    Public Property dblExposureFactorSlab() As Double
    ''' <summary>
    ''' There are three exposure factors, for slab, walls and floor, and they do not depend on the
    ''' limit state.
    ''' </summary>
    Public Property dblExposureFactorWalls() As Double
    Public Property dblExposureFactorFloor() As Double

    'LFR
    '--------------------------------------------------------
    Public Property dblLFR_Gamma() As Double
    ''' <summary>
    ''' The LFR group has one Gamma shared by all loads and a separate Beta per load type, with LLIM
    ''' split into inventory and operating and EH split into a min and a max.
    ''' </summary>
    Public Property dblLFR_Beta_DC() As Double
    Public Property dblLFR_Beta_LLIM_Inv() As Double
    Public Property dblLFR_Beta_LLIM_Opr() As Double
    Public Property dblLFR_Beta_EV() As Double
    Public Property dblLFR_Beta_MinEH() As Double
    Public Property dblLFR_Beta_MaxEH() As Double

    'LRFR Condition and System Factors
    '--------------------------------------------------------
    Public Property dblLRFR_ConditionFactor() As Double
    ''' <summary>
    ''' The condition and system factors are single values that do not depend on the limit state or
    ''' load type.
    ''' </summary>
    Public Property dblLRFR_SystemFactor() As Double

    'Permanent Loads
    '--------------------------------------------------------
    Public Property dblLRFR_Strength1_DC_MaxGamma() As Double
    ''' <summary>
    ''' LRFR keeps its own Gamma copies for DC, DW, EH and EV but no Eta properties, so editing an
    ''' LRFD value leaves the matching LRFR value unchanged.
    ''' </summary>
    Public Property dblLRFR_Strength1_DC_MinGamma() As Double

    Public Property dblLRFR_Strength2_DC_MaxGamma() As Double
    Public Property dblLRFR_Strength2_DC_MinGamma() As Double


    'Wearing Surfaces and Utilities
    '--------------------------------------------------------
    Public Property dblLRFR_Strength1_DW_MaxGamma() As Double
    Public Property dblLRFR_Strength1_DW_MinGamma() As Double

    Public Property dblLRFR_Strength2_DW_MaxGamma() As Double
    Public Property dblLRFR_Strength2_DW_MinGamma() As Double

    'Earth
    '--------------------------------------------------------
    Public Property dblLRFR_Strength1_EH_MaxGamma() As Double
    Public Property dblLRFR_Strength1_EH_MinGamma() As Double

    Public Property dblLRFR_Strength2_EH_MaxGamma() As Double
    Public Property dblLRFR_Strength2_EH_MinGamma() As Double

    Public Property dblLRFR_Strength1_EV_MaxGamma() As Double
    Public Property dblLRFR_Strength1_EV_MinGamma() As Double

    Public Property dblLRFR_Strength2_EV_MaxGamma() As Double
    Public Property dblLRFR_Strength2_EV_MinGamma() As Double

    'Live Load
    '--------------------------------------------------------
    Public Property dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv() As Double
    ''' <summary>
    ''' LRFR live load has one Gamma per rating purpose instead of per limit state. Three belong to
    ''' Strength 1 and the permit value belongs to Strength 2.
    ''' </summary>
    Public Property dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr() As Double
    Public Property dblLRFR_Strength1_LLIM_Gamma_Legal() As Double
    Public Property dblLRFR_Strength2_LLIM_Gamma_Permit() As Double


    ''' <summary>
    ''' Assigns a default to every declared property and nothing else. It does no validation, so a
    ''' later setter may store values in any order, including Min above Max.
    ''' </summary>
    Public Sub New()
        'Strenght 1 Limit State LRFD
        'Permanent Loads
        'DC Dead Load of Structural Components and Attachments
        Me.dblStrength1_DC_MaxGamma = 1.25
        ' The pair brackets the DC factor. For example, 1.25 is the upper value and 0.9 is the
        ' lower, so each bound is kept separately rather than as one value with a range.
        Me.dblStrength1_DC_MinGamma = 0.9

        'DW Dead Load of Wearing Surfaces and Utilities
        Me.dblStrength1_DW_MaxGamma = 1.5
        Me.dblStrength1_DW_MinGamma = 0.65

        'EH Horizontal Earth Pressure
        '-active                  1.50 / 0.90
        '-at-rest                 1.35 / 0.90
        '-AEP for anchored walls  1.35
        Me.dblStrength1_EH_MaxGamma = 1.35
        ' The max of 1.35 matches the at-rest and anchored-wall rows listed above. The min is set
        ' to 1.0.
        Me.dblStrength1_EH_MinGamma = 1.0

        'EV Vertical Earth Pressure
        'overall stability        1.00
        'retaining walls and abutmnets 1.35 / 1.00
        'rigid buried structures       1.30 / 0.90
        'rigid frames                  1.35 / 0.90
        'flexible buried structures
        '-metal box culverts           1.50 / 0.90
        '-thermoplastic culvert        1.30 / 0.90
        Me.dblStrength1_EV_MaxGamma = 1.3
        ' 1.3 and 0.9 are the values in the rigid buried structures and thermoplastic culvert rows
        ' above. Other rows, such as metal box culverts at 1.50, need an override after
        ' construction.
        Me.dblStrength1_EV_MinGamma = 0.9

        'Transient Loads
        'LS live load surcharge               1.75
        'WA Water Load and stream pressure   1.0
        'LL Vehicular Live Moad              1.75
        Me.dblStrength1_LLIM_Gamma = 1.75

        'Live load surcharge
        Me.dblStrength1_LS_Gamma = 1.75

        'Water Load
        Me.dblStrength1_WA_Gamma = 1

        'Strength 1 load modifiers
        Me.dblStrength1_DC_MaxEta = 1.0
        ' The modifiers are 1.0 for DC, DW, LLIM, LS and WA. Only the max side of EH and EV is
        ' raised, to 1.05.
        Me.dblStrength1_DC_MinEta = 1.0

        Me.dblStrength1_DW_MaxEta = 1.0
        Me.dblStrength1_DW_MinEta = 1.0

        Me.dblStrength1_EH_MaxEta = 1.05
        ' The EH and EV min Eta stays at 1.0 while the max Eta is 1.05, so the two sides of one
        ' load type can differ.
        Me.dblStrength1_EH_MinEta = 1.0

        Me.dblStrength1_EV_MaxEta = 1.05
        Me.dblStrength1_EV_MinEta = 1.0

        Me.dblStrength1_LLIM_Eta = 1.0

        'Live load surcharge
        Me.dblStrength1_LS_Eta = 1.0

        'Water Load
        Me.dblStrength1_WA_Eta = 1


        'Strength 2
        Me.dblStrength2_DC_MaxGamma = 1.25
        ' The Strength 2 permanent-load gammas and all Strength 2 Etas repeat the Strength 1
        ' values exactly.
        Me.dblStrength2_DC_MinGamma = 0.9

        Me.dblStrength2_DW_MaxGamma = 1.5
        Me.dblStrength2_DW_MinGamma = 0.65

        'EH Horizontal Earth Pressure
        '-active                  1.50 / 0.90
        '-at-rest                 1.35 / 0.90
        '-AEP for anchored walls  1.35
        Me.dblStrength2_EH_MaxGamma = 1.35
        Me.dblStrength2_EH_MinGamma = 1.0

        'EV Vertical Earth Pressure
        'overall stability        1.00
        'retaining walls and abutmnets 1.35 / 1.00
        'rigid buried structures       1.30 / 0.90
        'rigid frames                  1.35 / 0.90
        'flexible buried structures
        '-metal box culverts           1.50 / 0.90
        '-thermoplastic culvert        1.30 / 0.90
        Me.dblStrength2_EV_MaxGamma = 1.3
        Me.dblStrength2_EV_MinGamma = 0.9

        ' These two lines are the only defaults where Strength 2 differs from Strength 1. LLIM and
        ' LS drop from 1.75 to 1.35, while WA stays at 1 in both.
        Me.dblStrength2_LLIM_Gamma = 1.35
        Me.dblStrength2_LS_Gamma = 1.35
        Me.dblStrength2_WA_Gamma = 1

        'Strength 2 load modifiers
        Me.dblStrength2_DC_MaxEta = 1.0
        Me.dblStrength2_DC_MinEta = 1.0

        Me.dblStrength2_DW_MaxEta = 1.0
        Me.dblStrength2_DW_MinEta = 1.0

        Me.dblStrength2_EH_MaxEta = 1.05
        Me.dblStrength2_EH_MinEta = 1.0

        Me.dblStrength2_EV_MaxEta = 1.05
        Me.dblStrength2_EV_MinEta = 1.0

        'lls----------
        Me.dblStrength2_LLIM_Eta = 1.0

        'ls--------
        Me.dblStrength2_LS_Eta = 1.0

        'Water Load
        Me.dblStrength2_WA_Eta = 1

        'Service 1
        Me.dblService1_DC_Gamma = 1.0
        ' Every Service 1 Gamma defaults to 1.0, so with the defaults each load enters Service 1
        ' at its nominal size.
        Me.dblService1_DW_Gamma = 1.0
        Me.dblService1_EH_Gamma = 1.0
        Me.dblService1_EV_Gamma = 1.0

        Me.dblService1_LLIM_Gamma = 1.0
        Me.dblService1_LS_Gamma = 1.0
        Me.dblService1_WA_Gamma = 1.0

        'Slab
        Me.dblExposureFactorSlab = 1.0
        'Walls
        Me.dblExposureFactorWalls = 1.0
        'Floor
        Me.dblExposureFactorFloor = 1.0

        'LFR
        Me.dblLFR_Gamma = 1.3
        ' The single LFR Gamma of 1.3 is paired with the per-load Betas below. DC and EV Betas are
        ' 1.0.
        Me.dblLFR_Beta_DC = 1.0
        Me.dblLFR_Beta_LLIM_Inv = 1.67
        ' LLIM uses Beta 1.67 for inventory and 1.0 for operating, so only the inventory Beta is
        ' above 1.0 for live load.
        Me.dblLFR_Beta_LLIM_Opr = 1.0
        Me.dblLFR_Beta_EV = 1.0
        Me.dblLFR_Beta_MaxEH = 1.0
        ' EH has two Betas, 1.0 for the max case and 0.5 for the min case. These mirror the
        ' Max/Min pattern of the LRFD EH gammas, but with different numbers.
        Me.dblLFR_Beta_MinEH = 0.5

        '------------------------------------------------------
        'LRFR
        '------------------------------------------------------
        'Default factors
        'Strength 1 and Strength 2
        'DC   
        Me.dblLRFR_Strength1_DC_MaxGamma = 1.25
        ' The LRFR DC, DW, EH and EV defaults are the same numbers as the LRFD Strength 1 and
        ' Strength 2 gammas set above, stored in separate properties.
        Me.dblLRFR_Strength1_DC_MinGamma = 0.9

        Me.dblLRFR_Strength2_DC_MaxGamma = 1.25
        Me.dblLRFR_Strength2_DC_MinGamma = 0.9

        'DW
        Me.dblLRFR_Strength1_DW_MaxGamma = 1.5
        Me.dblLRFR_Strength1_DW_MinGamma = 0.65

        Me.dblLRFR_Strength2_DW_MaxGamma = 1.5
        Me.dblLRFR_Strength2_DW_MinGamma = 0.65

        'EH 
        Me.dblLRFR_Strength1_EH_MaxGamma = 1.35
        Me.dblLRFR_Strength1_EH_MinGamma = 1.0

        Me.dblLRFR_Strength2_EH_MaxGamma = 1.35
        Me.dblLRFR_Strength2_EH_MinGamma = 1.0

        'EV
        Me.dblLRFR_Strength1_EV_MaxGamma = 1.3
        Me.dblLRFR_Strength1_EV_MinGamma = 0.9

        Me.dblLRFR_Strength2_EV_MaxGamma = 1.3
        Me.dblLRFR_Strength2_EV_MinGamma = 0.9

        'LLIM
        'Strength 1-Inventory Rating
        Me.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv = 1.75
        'Strength 1-Operating Rating
        Me.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr = 1.35
        'Strength 1-Legal Loads
        Me.dblLRFR_Strength1_LLIM_Gamma_Legal = 2.0
        'Strength 2-Posting to allow permit vehicles
        Me.dblLRFR_Strength2_LLIM_Gamma_Permit = 1.4

        ' Both factors default to 1.0, so they leave any value they scale unchanged unless a
        ' caller sets them.
        Me.dblLRFR_ConditionFactor = 1.0
        Me.dblLRFR_SystemFactor = 1.0
    End Sub

End Class
