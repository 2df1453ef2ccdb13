' Holds the configuration wizard's shared state and lookup tables: index enums for gauges and
' limits, gauge label tables, wizard page bookkeeping, and a single EDM9xx object declared
' WithEvents, whose status, progress and change events update the wizard. Most helpers first call
' TurbineMode, which decides whether an integer index is read as a TURB_DATA value or as an
' MFD_MAP_IDX/EngArg value, so the same number names different gauges in the two modes. The label,
' unit, range, step and primary-flag lookups read EDM.Cfg each time they run, and many of them
' catch exceptions and return a default. GetLabel also rewrites slots of the shared PISTON_LBL
' array on every call. ConvertEngineTempScale rewrites the EDM's stored limits in place. Option
' Strict Off allows the implicit narrowing used throughout, such as Integer to enum and
' UserControl to a page type.
Option Strict Off
Option Explicit On

Module Globals

    '----------------------------------------------------------------------
    '   This enumeration facilitates the MFDLimits attributes
    '----------------------------------------------------------------------
    Public Enum DisplayMap As Byte
        ''' <summary>
        ''' Piston entries run from 0 to &amp;H2E, and the four turbine-only entries start at
        ''' &amp;H30. MAP_IDX_SIZE (&amp;H34, 52) is one past the last of them. This numbering
        ''' differs from EngArg, so values are converted with GetMapIdx rather than cast:
        ''' EngArg.Batt (1) maps to BUS1_MAP_IDX (2).
        ''' </summary>
        AMPS1_MAP_IDX = &H0
        AMPS2_MAP_IDX = &H1
        BUS1_MAP_IDX = &H2
        BUS2_MAP_IDX = &H3
        CHT1_MAP_IDX = &H4
        CHT2_MAP_IDX = &H5
        CHT3_MAP_IDX = &H6
        CHT4_MAP_IDX = &H7
        CHT5_MAP_IDX = &H8
        CHT6_MAP_IDX = &H9
        CDT_MAP_IDX = &HA
        CLD_MAP_IDX = &HB
        C_H_MAP_IDX = &HC
        DIF_MAP_IDX = &HD
        EGT1_MAP_IDX = &HE
        EGT2_MAP_IDX = &HF
        EGT3_MAP_IDX = &H10
        EGT4_MAP_IDX = &H11
        EGT5_MAP_IDX = &H12
        EGT6_MAP_IDX = &H13
        END_MAP_IDX = &H14
        F_P_MAP_IDX = &H15
        FF_MAP_IDX = &H16
        HP_MAP_IDX = &H17
        IAT_MAP_IDX = &H18
        LTL_MAP_IDX = &H19
        LTL_AUX_MAP_IDX = &H1A
        MAP_MAP_IDX = &H1B
        MPG_MAP_IDX = &H1C
        OAT_MAP_IDX = &H1D
        O_T_MAP_IDX = &H1E
        O_P_MAP_IDX = &H1F
        RTL_MAP_IDX = &H20
        REM_MAP_IDX = &H21
        REQ_MAP_IDX = &H22
        RES_MAP_IDX = &H23
        RPM_MAP_IDX = &H24
        TIT_MAP_IDX = &H25
        TIT2_MAP_IDX = &H26
        USD_MAP_IDX = &H27
        CHT7_MAP_IDX = &H28
        CHT8_MAP_IDX = &H29
        CHT9_MAP_IDX = &H2A
        EGT7_MAP_IDX = &H2B
        EGT8_MAP_IDX = &H2C
        EGT9_MAP_IDX = &H2D
        RTL_AUX_MAP_IDX = &H2E
        ''' <summary>
        ''' &amp;H2F is one past RTL_AUX_MAP_IDX and is not itself a gauge, so it bounds the piston
        ''' block exclusively.
        ''' </summary>
        MAP_PIST_IDX_MAX = &H2F

        ''' <summary>
        ''' GetMapIdx never returns these turbine entries, because none of its EngArg cases map to
        ''' them.
        ''' </summary>
        Ng_MAP_IDX = &H30
        Np_MAP_IDX = &H31
        TRQ_MAP_IDX = &H32
        ITT_MAP_IDX = &H33
        MAP_IDX_SIZE = &H34
        UNKNOWN_MAP_IDX = &HFF
    End Enum

    '----------------------------------------------------------------------
    '   This enumeration facilitates the MFDLimits attributes
    '----------------------------------------------------------------------
    Public Enum TURB_DATA As Byte

        ''' <summary>
        ''' A turbine gauge carries one of these as its limit index. TURB_LBL, the turbine_steps
        ''' table in GetLimitStep, and the turbine branches of GetUnits and the limit-required
        ''' functions all follow this order. Only 0 through &amp;H15 have entries in TURB_LBL and
        ''' turbine_steps; GetLabel names the SPARE slots directly.
        ''' </summary>
        AMPS1_IDX = &H0
        AMPS2_IDX = &H1
        FUEL_END_IDX = &H2
        FUEL_FLOW_IDX = &H3
        FUEL_PRES_IDX = &H4
        ITT_IDX = &H5
        LVL_LFT_IDX = &H6
        LVL_RHT_IDX = &H7
        MPG_IDX = &H8
        Ng_IDX = &H9
        Np_IDX = &HA
        OAT_IDX = &HB
        OILT_IDX = &HC
        OILP_IDX = &HD
        PCT_POWER_IDX = &HE
        FUEL_REM_IDX = &HF
        FUEL_REQ_IDX = &H10
        FUEL_RES_IDX = &H11
        TORQUE_IDX = &H12
        FUEL_USED_IDX = &H13
        BATT1_IDX = &H14
        BATT2_IDX = &H15
        SPARE1_IDX = &H16
        SPARE2_IDX = &H17
        SPARE3_IDX = &H18
        SPARE4_IDX = &H19
        SPARE5_IDX = &H1A
        SPARE6_IDX = &H1B
        ''' <summary>
        ''' Count of the entries above (28). INVALID lies outside that range.
        ''' </summary>
        TURB_IDX_MAX = &H1C

        INVALID = &HFF

    End Enum

    '----------------------------------------------------------------------
    '   This enumeration facilitates the WIZARD pages
    '----------------------------------------------------------------------
    Public Enum PageNames As Integer
        ''' <summary>
        ''' Zero-based wizard page order. PageIndex holds one of these values, and the EDM event
        ''' handlers compare it with CABLE_UP and FINISH_UP to choose which page object to update.
        ''' </summary>
        WELCOME = 0
        CABLE_UP
        EDM_READY
        AIRCRAFT_INFO
        PROBE_CFG
        DISPLAY_CFG
        ALARM_INFO
        CAL_INFO
        FUEL_CFG
        LCD_CFG
        FINISH_UP
        READY_TO_SAVE
        ''' <summary>
        ''' Pages is declared with MAX_PAGES (12) as its upper bound, so it has 13 slots, 0 through
        ''' 12, which is one past the last real page.
        ''' </summary>
        MAX_PAGES       '// keep this one last
    End Enum

    '----------------------------------------------------------------------
    '   This enumeration facilitates select list box indices of KEY TYPE
    '----------------------------------------------------------------------
    Public Enum KEY_TYPE As Byte
        ''' <summary>
        ''' Members equal list box positions, so reordering them changes which list entry each one
        ''' selects.
        ''' </summary>
        NONE = &H0
        PRIMARY = &H1
        TSO_ONLY = &H2
        EXPERIMENTAL = &H3
    End Enum

    '----------------------------------------------------------------------
    '   This enumeration facilitates the primary configuration access level
    '----------------------------------------------------------------------
    Public Enum PRIMARY_VAL As Integer
        ''' <summary>
        ''' Access level held in PrimaryKey, which starts at NON_PRIMARY.
        ''' </summary>
        NON_PRIMARY = 0
        READ_ONLY = 1
        READ_WRITE = 2
    End Enum

    '----------------------------------------------------------------------
    '   This enumeration facilitates MFD limit read-back attributes
    '   using the GetLimit method
    '----------------------------------------------------------------------
    Public Enum EngArg As Integer
        ''' <summary>
        ''' Piston data indexes. GetUnits' piston branch, GetMapIdx, PrimaryValue and the
        ''' High/LowLimit functions all switch on these numbers, and ConvertEngineTempScale matches
        ''' a gauge's data_idx against them. They are not limit indexes: EngArg.EGT1 is &amp;HB, but
        ''' the shared EGT limit is MFD_MAP_IDX.EGT_MAP_IDX (6).
        ''' </summary>
        Amps = &H0
        Batt = &H1
        CDT = &H2
        CHT1 = &H3
        CHT2 = &H4
        CHT3 = &H5
        CHT4 = &H6
        CHT5 = &H7
        CHT6 = &H8
        CLD = &H9
        DIF = &HA
        EGT1 = &HB
        EGT2 = &HC
        EGT3 = &HD
        EGT4 = &HE
        EGT5 = &HF
        EGT6 = &H10
        FuelFlow = &H11
        FuelPressure = &H12
        HottestCHT = &H13
        Horsepower = &H14
        IAT = &H15
        LVLL = &H16
        LVLR = &H17
        MAP = &H18
        OAT = &H19
        OilTemp = &H1A
        OilPressure = &H1B
        RemFuel = &H1C
        RPM = &H1D
        TIT = &H1E
        FuelUsed = &H1F
        FuelEnd = &H20
        MPG = &H21
        FuelReq = &H22
        FuelRes = &H23
        Amps2 = &H24
        Batt2 = &H25
        CHT7 = &H26
        CHT8 = &H27
        CHT9 = &H28
        EGT7 = &H29
        EGT8 = &H2A
        EGT9 = &H2B
        TIT2 = &H2C
        LVLL_AUX = &H2D
        LVLR_AUX = &H2E
        INVALID = &HFF

    End Enum

    '----------------------------------------------------------------------
    '  This enumeration facilitates MFD Limit Alarm Indices
    '----------------------------------------------------------------------
    Public Enum MFD_MAP_IDX


        ''' <summary>
        ''' Piston limit indexes, one per limit rather than one per probe: every CHT probe shares
        ''' CHT_MAP_IDX and every EGT probe shares EGT_MAP_IDX. PISTON_LBL, the twin label arrays,
        ''' piston_steps in GetLimitStep, and MinimumValue/MaximumValue all follow this order from 0
        ''' to &amp;H19, so inserting a member shifts every one of them.
        ''' </summary>
        AMPS_MAP_IDX = &H0
        BAT_MAP_IDX = &H1
        CDT_MAP_IDX = &H2
        CHT_MAP_IDX = &H3
        CLD_MAP_IDX = &H4
        DIF_MAP_IDX = &H5
        EGT_MAP_IDX = &H6
        FF_MAP_IDX = &H7
        FUELP_MAP_IDX = &H8
        HCHT_MAP_IDX = &H9
        HP_MAP_IDX = &HA
        IAT_MAP_IDX = &HB
        LTL_MAP_IDX = &HC
        RTL_MAP_IDX = &HD
        MAP_MAP_IDX = &HE
        OAT_MAP_IDX = &HF
        OIL_MAP_IDX = &H10
        OILP_MAP_IDX = &H11
        REM_MAP_IDX = &H12
        RPM_MAP_IDX = &H13
        TIT_MAP_IDX = &H14
        USD_MAP_IDX = &H15
        END_MAP_IDX = &H16
        MPG_MAP_IDX = &H17
        REQ_MAP_IDX = &H18
        RES_MAP_IDX = &H19
        ''' <summary>
        ''' Count (26), which equals the length of PISTON_LBL and of the other piston label arrays.
        ''' </summary>
        MAX_MAP_IDX = &H1A

        INVALID = &HFF

        ' Names the display page compares with a gauge's limit_idx. The TURB_ ones and ldsOat
        ' are TURB_DATA values, which a turbine gauge carries as its limit index; the others
        ' are the piston indexes above. Both TIT probes and both twin MAP gauges share one limit.
        TURB_AMP1 = TURB_DATA.AMPS1_IDX
        TURB_AMP2 = TURB_DATA.AMPS2_IDX
        TURB_ITT = TURB_DATA.ITT_IDX
        TURB_OAT = TURB_DATA.OAT_IDX
        TURB_VOLT1 = TURB_DATA.BATT1_IDX
        TURB_VOLT2 = TURB_DATA.BATT2_IDX
        ldsOat = TURB_DATA.OAT_IDX
        AMP = AMPS_MAP_IDX
        BVOLT = BAT_MAP_IDX
        OAT = OAT_MAP_IDX
        TIT1 = TIT_MAP_IDX
        TIT2 = TIT_MAP_IDX
        MAP_T1 = MAP_MAP_IDX
        MAP_T2 = MAP_MAP_IDX
        ldsEgt = EGT_MAP_IDX

    End Enum

    '// end key flags register attributes
    Public Enum DP_Flags
        ''' <summary>
        ''' Each member is a single bit within one byte, so flags combine with Or and are tested
        ''' with And.
        ''' </summary>
        DP_BIT = &H1
        GDIR_BIT = &H2
        CZ_BIT = &H4
        ZF_BIT = &H8
        UBLINK_BIT = &H10
        LBLINK_BIT = &H20
        ENGTEMP_BIT = &H40
        AIRTEMP_BIT = &H80
    End Enum

    '----------------------------------------------------------------------
    '   Debugging definitions
    '----------------------------------------------------------------------
    Public Enum DEBUG_FLAGS As Integer
        ''' <summary>
        ''' Each value sets a different bit, so several debug features can be enabled in one
        ''' combined value.
        ''' </summary>
        CALIBRATION_DISPLAY = &H2
        FACTORY_CALIBRATION = &H80
        TELVERIA_DEBUGGING = &H400
        ACTYPE_RESET = &H1000
        TELVERIA_DEBUGGING2 = &H2000
        TELVERIA_DEVELOPER = &H4000
        ' The same bits under the names EDM9xx tests: &H400 is also the bit CfgData and Gauge
        ' test (as 1024) for their data dumps.
        NV_DATA = TELVERIA_DEBUGGING
        EXCEPTIONS = TELVERIA_DEBUGGING2
        NO_BETA_WARNING = TELVERIA_DEVELOPER
    End Enum

    '----------------------------------------------------------------------
    '   Factory Data Logger log types     
    '----------------------------------------------------------------------
    Public Enum FACTORY_LOG_TYPE As Integer
        MFR_LOG = &H2
        TSO_CFG_LOG = &H3
        KEY_CFG_LOG = &H4
    End Enum


    ''' <summary>
    ''' Module fields are created when the module is first used, so Dflt, EDM and the form objects
    ''' below exist before any helper here runs.
    ''' </summary>
    Public Dflt As New Defaults

    Public MyPath As String = ""

    Public EzCfgBeta As Boolean = False

    '----------------------------------------------------------------------
    '   The following property is used to implement access to the 
    '   EDM 2 or 9xx class object used in this application. 
    '----------------------------------------------------------------------
    Public WithEvents EDM As New EDM9xx()

    ''' <summary>
    ''' Colour codes for limit status. Each is &amp;HC0 plus a code in the low three bits, and
    ''' ColorLookup masks with &amp;H7 to recover that code: &amp;HC3 And &amp;H7 = 3, which gives
    ''' Red. The two ColorNoLookup overloads map names or Color values back to these constants.
    ''' </summary>
    Public Const TELVERIA_CLEAR As Int32 = &HC0       '// NONE, LOW, HIGH Enabled but not Primary
    Public Const TELVERIA_GREEN As Int32 = &HC1       '// LOW, HIGH Enabled and Primary
    Public Const TELVERIA_YELLOW As Int32 = &HC2      '// Disabled
    Public Const TELVERIA_RED As Int32 = &HC3         '// Not used
    Public Const TELVERIA_WHITE As Int32 = &HC4       '// Not used
    Public Const TELVERIA_BLUE As Int32 = &HC5        '// NONE, LOW, HIGH Enabled and Primary

    '----------------------------------------------------------------------
    '   The following section facilitates how STANDARD Gauges display their labels
    '----------------------------------------------------------------------    
    Public Const AMPS_LABEL As String = "AMPS"
    ''' <summary>
    ''' These strings are both the text gauges show and the keys GetGauge matches. Editing a
    ''' constant therefore changes lookup as well as display. None is longer than eight characters.
    ''' </summary>
    Public Const AMPS1_LABEL As String = "GEN AMPS"
    Public Const AMPS2_LABEL As String = "BAT AMPS"
    Public Const END_LABEL As String = "ENDURNCE"
    Public Const FF_LABEL As String = "FUEL-FLW"
    Public Const FP_LABEL As String = "FUEL-P"
    Public Const ENG_FP_LABEL As String = "ENG F-P"
    Public Const HP_LABEL As String = "HP"
    Public Const ITT_LABEL As String = "ITT"
    Public Const LVLL_LABEL As String = "LEFT"
    Public Const LVLR_LABEL As String = "RIGHT"
    Public Const FORWARD_TANK_LABEL As String = "FORWARD"
    Public Const AFT_TANK_LABEL As String = "AFT"
    Public Const LTANK_LABEL As String = "L-TANK"
    Public Const RTANK_LABEL As String = "R-TANK"
    Public Const MPG_LABEL As String = "MPG"
    Public Const MPK_LABEL As String = "MPK"
    Public Const MPP_LABEL As String = "MPP"
    Public Const MPL_LABEL As String = "MPL"
    Public Const Ng_LABEL As String = "Ng"
    Public Const Np_LABEL As String = "Np PROP"
    Public Const OAT_LABEL As String = "OAT"
    Public Const OILT_LABEL As String = "OIL-T"
    Public Const OILP_LABEL As String = "OIL-P"
    Public Const POWER_LABEL As String = "POWER"
    Public Const REM_LABEL As String = "FUEL REM"
    Public Const REQ_LABEL As String = "FUEL REQ"
    Public Const RES_LABEL As String = "FUEL RES"
    Public Const TORQUE_LABEL As String = "TORQUE"
    Public Const USD_LABEL As String = "FUEL USD"
    Public Const BATT_LABEL As String = "VOLTS"
    Public Const BATT1_LABEL As String = "BUS-V"
    Public Const BATT2_LABEL As String = "ALT-V"
    Public Const CDT_LABEL As String = "CDT"
    Public Const CRB_LABEL As String = "CRB"
    Public Const CHT_LABEL As String = "CHT"
    Public Const CLD_LABEL As String = "CLD"
    Public Const DIF_LABEL As String = "DIF"
    Public Const EGT_LABEL As String = "EGT"
    Public Const HCHT_LABEL As String = "HCHT"
    Public Const IAT_LABEL As String = "IAT"
    Public Const RPM_LABEL As String = "RPM"
    Public Const TIT_LABEL As String = "TIT"
    Public Const MAP_LABEL As String = "MAP"
    Public Const MAIN_LABEL As String = "MAIN"
    Public Const AUX_LABEL As String = "AUX"
    Public Const CENTER_LABEL As String = "CENTER"
    Public Const LFT_MAIN_LABEL As String = "LFT MAIN"
    Public Const LFT_AUX_LABEL As String = "LFT AUX"
    Public Const RHT_MAIN_LABEL As String = "RHT MAIN"
    Public Const RHT_AUX_LABEL As String = "RHT AUX"

    ''' <summary>
    ''' Follows TURB_DATA from AMPS1_IDX (0) to BATT2_IDX (&amp;H15). GetLabel indexes it directly
    ''' with a turbine limit index, after it has already handled MPG and the SPARE indexes.
    ''' </summary>
    Public TURB_LBL() As String = {AMPS1_LABEL, AMPS2_LABEL, END_LABEL, FF_LABEL, ENG_FP_LABEL, ITT_LABEL, _
        LTANK_LABEL, RTANK_LABEL, MPG_LABEL, Ng_LABEL, Np_LABEL, OAT_LABEL, _
        OILT_LABEL, OILP_LABEL, POWER_LABEL, REM_LABEL, REQ_LABEL, RES_LABEL, _
         TORQUE_LABEL, USD_LABEL, BATT1_LABEL, BATT2_LABEL}
    ''' <summary>
    ''' Follows MFD_MAP_IDX and has 26 entries. GetLabel overwrites the CDT slot (2) and the two
    ''' fuel-level slots (12 and 13) each time it runs, so those entries reflect the latest
    ''' configuration read rather than this initializer.
    ''' </summary>
    Public PISTON_LBL() As String = {AMPS_LABEL, BATT_LABEL, CDT_LABEL, CHT_LABEL, CLD_LABEL, _
         DIF_LABEL, EGT_LABEL, FF_LABEL, FP_LABEL, HCHT_LABEL, _
         HP_LABEL, IAT_LABEL, LVLL_LABEL, LVLR_LABEL, MAP_LABEL, _
         OAT_LABEL, OILT_LABEL, OILP_LABEL, REM_LABEL, RPM_LABEL, _
         TIT_LABEL, USD_LABEL, END_LABEL, MPG_LABEL, REQ_LABEL, _
         RES_LABEL}

    ''' <summary>
    ''' Same layout as PISTON_LBL, with MAIN and AUX in the two fuel-level slots.
    ''' </summary>
    Public MAIN_AUX_PISTON_LBL() As String = {AMPS_LABEL, BATT_LABEL, CDT_LABEL, CHT_LABEL, CLD_LABEL, _
         DIF_LABEL, EGT_LABEL, FF_LABEL, FP_LABEL, HCHT_LABEL, _
         HP_LABEL, IAT_LABEL, MAIN_LABEL, AUX_LABEL, MAP_LABEL, _
         OAT_LABEL, OILT_LABEL, OILP_LABEL, REM_LABEL, RPM_LABEL, _
         TIT_LABEL, USD_LABEL, END_LABEL, MPG_LABEL, REQ_LABEL, _
         RES_LABEL}

    ''' <summary>
    ''' GetLabel uses this array when the EDM is the left unit of a twin. The main tank fills the
    ''' left-level slot (12) and the aux tank the right-level slot (13). That is why GetGauge sends
    ''' LFT MAIN to LTL_MAP_IDX and LFT AUX to RTL_MAP_IDX.
    ''' </summary>
    Public LEFT_TWIN_LBL() As String = {AMPS_LABEL, BATT_LABEL, CDT_LABEL, CHT_LABEL, CLD_LABEL, _
         DIF_LABEL, EGT_LABEL, FF_LABEL, FP_LABEL, HCHT_LABEL, _
         HP_LABEL, IAT_LABEL, LFT_MAIN_LABEL, LFT_AUX_LABEL, MAP_LABEL, _
         OAT_LABEL, OILT_LABEL, OILP_LABEL, REM_LABEL, RPM_LABEL, _
         TIT_LABEL, USD_LABEL, END_LABEL, MPG_LABEL, REQ_LABEL, _
         RES_LABEL}

    ''' <summary>
    ''' Right-unit counterpart. RHT MAIN also sits in the left-level slot, so GetGauge sends it to
    ''' LTL_MAP_IDX and sends RHT AUX to RTL_MAP_IDX.
    ''' </summary>
    Public RIGHT_TWIN_LBL() As String = {AMPS_LABEL, BATT_LABEL, CDT_LABEL, CHT_LABEL, CLD_LABEL, _
         DIF_LABEL, EGT_LABEL, FF_LABEL, FP_LABEL, HCHT_LABEL, _
         HP_LABEL, IAT_LABEL, RHT_MAIN_LABEL, RHT_AUX_LABEL, MAP_LABEL, _
         OAT_LABEL, OILT_LABEL, OILP_LABEL, REM_LABEL, RPM_LABEL, _
         TIT_LABEL, USD_LABEL, END_LABEL, MPG_LABEL, REQ_LABEL, _
         RES_LABEL}

    '// End of the Gauge labelling section.

    '
    '   dflt stuff
    '
    Public AutoLoad As Boolean = False
    ''' <summary>
    ''' AutoLoad, declared just above, changes behaviour in this module. While it is set,
    ''' PrimaryCfgLocked returns False, DbgOut writes nothing, and GetLabel skips the labels stored
    ''' on primary gauges.
    ''' </summary>
    Public AutoMAPCal As Boolean = False
    Public clDoReset As Boolean = True
    Public clAutoSN As Integer = 0
    Public clAutoTailNo As String = ""
    Public clPrimaryCfgID As Integer = 0

    Public clOAT As Integer = 0
    Public clFuelPressureSensor As Integer = -1

    Public clFuelLevelSensorTyp As Integer = -1

    Public clLTL_Supplied As Boolean = False
    Public clRTL_Supplied As Boolean = False
    Public clLTL_Aux_Supplied As Boolean = False
    Public clRTL_Aux_Supplied As Boolean = False

    ''' <summary>
    ''' Each array is declared with upper bound 9, so it has ten elements, 0 through 9.
    ''' </summary>
    Public clLTL(9) As Integer
    Public clRTL(9) As Integer
    Public clLTL_Aux(9) As Integer
    Public clRTL_Aux(9) As Integer
    '
    '   tank setup stuff
    '
    Public clForeAft As Boolean = False
    Public clMainTank As Integer = -1
    Public clAuxTank As Integer = -1
    Public clFuelUnits As Integer = -1
    '
    ' egt stuff
    '
    Public clCylinders As Integer = 0
    Public clEngTempInC As Boolean = False
    '
    '   compensation stuff
    '
    Public clKF1 As Integer = 0
    Public clKF2 As Integer = 0

    '
    '   oils stuff
    '
    Public clIAT As Boolean = False
    Public clCDT As Boolean = False
    Public clTIT2 As Boolean = False
    Public clAMP2 As Boolean = False
    Public clBUS2 As Boolean = False
    Public clShunt As Integer = 0

    Public clDifferentialFF As Boolean = False
    '
    '   Fuel Transducer R-Factor
    '
    Public clRFactor As Integer = 0
    Public clPartNo As String = ""

    '
    ' Fuel Flow Calibration
    '
    Public clLEng As Boolean = False
    Public clREng As Boolean = False

    Public clEGTF As Boolean = False

    '
    ' tank config ID
    '
    Public clTankCfgID As Integer = -1

    '
    '   Enough dflt stuff!
    '

    '
    '  This flag is used to bypass postflight alarms when testing a new installation
    '
    Public KeyMaker As Boolean = False

    ''' <summary>
    ''' KeyMaker, declared above, also forces TurbineMode to return False. While KeyMaker is set,
    ''' every index is read in its piston meaning, whatever the EDM configuration says.
    ''' </summary>
    Public PrimaryKey As PRIMARY_VAL = PRIMARY_VAL.NON_PRIMARY
    Public CfgKeyType As KEY_TYPE = KEY_TYPE.NONE

    '
    '   Help facilitation
    '
    Public Help As New HelpForm

    Public ConfigurationReport As New CfgReport

    ' The following object maintains configured pages.
    Public Pages(PageNames.MAX_PAGES) As UserControl

    ''' <summary>
    ''' Holds the PageNames value of the page on screen. The StatusChanged and ProgressBarChanged
    ''' handlers read it, and Pages, declared above, holds the page object for each PageNames value.
    ''' </summary>
    Public PageIndex As Integer = 0

    ''' <summary>
    ''' GetLabel and GetUnits index this array with EDM.FuelUnitsIndex. An index outside 0 to 3
    ''' raises, and each of those callers catches that and falls back to MPG_LABEL.
    ''' </summary>
    Public MPG_Strs() As String = {MPG_LABEL, MPP_LABEL, MPL_LABEL, MPK_LABEL}

    '
    '   Wizard form object
    '
    Public WizardForm As Wizard

    '
    '   Global Debugger Object
    '
    Public Dbg As DbgMsg

    Public clPressure As Double = -1      '// altimeter calibration pressure

    '// the following event handler manages the EDM9xx StatusChanged event.
    Private Sub EDM_StatusChanged(ByVal status As String) Handles EDM.StatusChanged
        ' Echoes the status text to the page currently shown. Only the connect page (CABLE_UP) and
        ' the save page (FINISH_UP) receive it; other pages get nothing here. Option Strict Off
        ' lets the UserControl slot be assigned straight to WizConnect or WizSave, so each slot
        ' must hold that type.
        Dim ConnectPage As WizConnect
        Dim SavePage As WizSave
        Select Case PageIndex
            Case PageNames.CABLE_UP             '// connect page
                ConnectPage = Pages(PageNames.CABLE_UP)
                ConnectPage.Status = status + vbNewLine
            Case PageNames.FINISH_UP            '// save page
                SavePage = Pages(PageNames.FINISH_UP)
                SavePage.Status = status + vbNewLine
        End Select
        ' StatusOut runs for every page, including pages that got no text above. It writes only
        ' when extended status is switched on in the settings.
        StatusOut(status)
        ' DoEvents lets the new text paint before control returns to the code that raised the
        ' event.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Only the connect and save pages have progress bars, so on any other page the value is
    ''' dropped. The value must lie within the bar's Minimum..Maximum, because ProgressBar.Value
    ''' throws outside that range and nothing here catches it.
    ''' </summary>
    Private Sub EDM_ProgressBarChanged(ByVal value As Integer) Handles EDM.ProgressBarChanged

        ' This statement updates the progress bar for the cable up and save screens
        If PageIndex = PageNames.CABLE_UP Then
            Dim ConnectPage As WizConnect
            ConnectPage = Pages(PageNames.CABLE_UP)
            ConnectPage.ProgressBar1.Value = value
        End If
        If PageIndex = PageNames.FINISH_UP Then
            Dim SavePage As WizSave
            SavePage = Pages(PageNames.FINISH_UP)
            SavePage.SaveProgress.Value = value
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows or hides the wizard's changed indicator. The Try absorbs the case where WizardForm has
    ''' not been assigned yet.
    ''' </summary>
    Private Sub EDM_CfgChanged(ByVal value As Boolean) Handles EDM.CfgChanged
        Try
            '
            '   Set changed level on FUEL.
            '
            WizardForm.lblChanged.Visible = value
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' msg is passed ByRef but is only read.
    ''' </summary>
    Public Sub UpdateStatus(ByRef msg As String)
        WizardForm.StatusBar1.Text = msg
    End Sub

    ''' <summary>
    ''' Returns True only when no auto-load is running and the EDM's configuration is primary. An
    ''' exception while reading EDM.Cfg counts as unlocked. OKtoChange uses this result as its gate
    ''' for refusing edits.
    ''' </summary>
    Public Function PrimaryCfgLocked() As Boolean
        Try
            If AutoLoad Then
                Return False
            End If
            If EDM.Cfg.IsPrimary Then
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Public Function GetGauge(ByVal GaugeName As String, ByVal disp_idx As Byte) As DisplayCfgData
        '
        '   This function translates the GaugeName into a
        '   limit index, then uses it to fetch a display
        '   configuration from the EDM object.
        '
        Dim map_idx As Integer
        Try
            ' The same label maps to different numbers in each mode. FF_LABEL gives
            ' TURB_DATA.FUEL_FLOW_IDX (3) in turbine mode but MFD_MAP_IDX.FF_MAP_IDX (7) for a
            ' piston engine.
            If TurbineMode() Then
                Select Case GaugeName
                    Case AMPS1_LABEL
                        map_idx = TURB_DATA.AMPS1_IDX
                    Case AMPS2_LABEL
                        map_idx = TURB_DATA.AMPS2_IDX
                    Case BATT1_LABEL
                        map_idx = TURB_DATA.BATT1_IDX
                    Case BATT2_LABEL
                        map_idx = TURB_DATA.BATT2_IDX
                    Case END_LABEL
                        map_idx = TURB_DATA.FUEL_END_IDX
                    Case FF_LABEL
                        map_idx = TURB_DATA.FUEL_FLOW_IDX
                    Case FP_LABEL, ENG_FP_LABEL
                        map_idx = TURB_DATA.FUEL_PRES_IDX
                    Case REM_LABEL
                        map_idx = TURB_DATA.FUEL_REM_IDX
                    Case REQ_LABEL
                        map_idx = TURB_DATA.FUEL_REQ_IDX
                    Case RES_LABEL
                        map_idx = TURB_DATA.FUEL_RES_IDX
                    Case USD_LABEL
                        map_idx = TURB_DATA.FUEL_USED_IDX
                    Case ITT_LABEL
                        map_idx = TURB_DATA.ITT_IDX
                    ' Tank labels collapse onto the two level indexes: left, forward and main go
                    ' to the left level; right, aft, center and aux go to the right level.
                    Case LVLL_LABEL, LTANK_LABEL, FORWARD_TANK_LABEL, MAIN_LABEL
                        map_idx = TURB_DATA.LVL_LFT_IDX
                    Case LVLR_LABEL, RTANK_LABEL, AFT_TANK_LABEL, CENTER_LABEL, AUX_LABEL
                        map_idx = TURB_DATA.LVL_RHT_IDX
                    Case MPG_LABEL, MPP_LABEL, MPL_LABEL, MPK_LABEL
                        map_idx = TURB_DATA.MPG_IDX
                    Case Ng_LABEL
                        map_idx = TURB_DATA.Ng_IDX
                    Case Np_LABEL
                        map_idx = TURB_DATA.Np_IDX
                    Case OAT_LABEL
                        map_idx = TURB_DATA.OAT_IDX
                    Case OILP_LABEL
                        map_idx = TURB_DATA.OILP_IDX
                    Case OILT_LABEL
                        map_idx = TURB_DATA.OILT_IDX
                    Case POWER_LABEL
                        map_idx = TURB_DATA.PCT_POWER_IDX
                    Case TORQUE_LABEL
                        map_idx = TURB_DATA.TORQUE_IDX
                End Select
            Else
                ' In the turbine branch above, an unmatched label leaves map_idx at its Integer
                ' default of 0, which is AMPS1_IDX. The piston branch instead sets INVALID (&HFF)
                ' in its Case Else.
                Select Case GaugeName
                    Case AMPS_LABEL
                        map_idx = MFD_MAP_IDX.AMPS_MAP_IDX
                    Case BATT_LABEL
                        map_idx = MFD_MAP_IDX.BAT_MAP_IDX
                    Case CDT_LABEL, CRB_LABEL
                        map_idx = MFD_MAP_IDX.CDT_MAP_IDX
                    Case CLD_LABEL
                        map_idx = MFD_MAP_IDX.CLD_MAP_IDX
                    Case DIF_LABEL
                        map_idx = MFD_MAP_IDX.DIF_MAP_IDX
                    Case FF_LABEL
                        map_idx = MFD_MAP_IDX.FF_MAP_IDX
                    Case FP_LABEL
                        map_idx = MFD_MAP_IDX.FUELP_MAP_IDX
                    Case HCHT_LABEL
                        map_idx = MFD_MAP_IDX.HCHT_MAP_IDX
                    Case HP_LABEL
                        map_idx = MFD_MAP_IDX.HP_MAP_IDX
                    Case IAT_LABEL
                        map_idx = MFD_MAP_IDX.IAT_MAP_IDX
                    ' Alternate spellings of the left and right fuel labels also land here. Both
                    ' twin MAIN labels sit in the left-level slot of their label arrays, so both
                    ' map to the left level.
                    Case "LFT FUEL", LFT_MAIN_LABEL, RHT_MAIN_LABEL, "QTY-LFT", "QTY-LF"
                        map_idx = MFD_MAP_IDX.LTL_MAP_IDX
                    Case LVLL_LABEL, LTANK_LABEL, FORWARD_TANK_LABEL, MAIN_LABEL
                        map_idx = MFD_MAP_IDX.LTL_MAP_IDX
                    ' Both twin AUX labels sit in the right-level slot of their label arrays, so
                    ' both map to the right level.
                    Case "RHT FUEL", LFT_AUX_LABEL, RHT_AUX_LABEL, "QTY-RHT", "QTY-RT"
                        map_idx = MFD_MAP_IDX.RTL_MAP_IDX
                    Case LVLR_LABEL, RTANK_LABEL, AFT_TANK_LABEL, CENTER_LABEL, AUX_LABEL
                        map_idx = MFD_MAP_IDX.RTL_MAP_IDX
                    Case MAP_LABEL
                        map_idx = MFD_MAP_IDX.MAP_MAP_IDX
                    Case OAT_LABEL
                        map_idx = MFD_MAP_IDX.OAT_MAP_IDX
                    Case OILT_LABEL
                        map_idx = MFD_MAP_IDX.OIL_MAP_IDX
                    Case OILP_LABEL
                        map_idx = MFD_MAP_IDX.OILP_MAP_IDX
                    Case REM_LABEL
                        map_idx = MFD_MAP_IDX.REM_MAP_IDX
                    Case RPM_LABEL
                        map_idx = MFD_MAP_IDX.RPM_MAP_IDX
                    Case TIT_LABEL
                        map_idx = MFD_MAP_IDX.TIT_MAP_IDX
                    Case USD_LABEL
                        map_idx = MFD_MAP_IDX.USD_MAP_IDX
                    Case END_LABEL
                        map_idx = MFD_MAP_IDX.END_MAP_IDX
                    Case MPG_LABEL, MPP_LABEL, MPL_LABEL, MPK_LABEL
                        map_idx = MFD_MAP_IDX.MPG_MAP_IDX
                    Case REQ_LABEL
                        map_idx = MFD_MAP_IDX.REQ_MAP_IDX
                    Case RES_LABEL
                        map_idx = MFD_MAP_IDX.RES_MAP_IDX
                    Case Else
                        map_idx = MFD_MAP_IDX.INVALID
                End Select

            End If

            ' SetGauge assigns the limit index to display slot disp_idx. The slot's DispCfg is
            ' read back only when SetGauge reports success. A failed SetGauge, or any exception,
            ' returns Nothing, so callers must test the result.
            If EDM.SetGauge(map_idx, disp_idx) Then
                Return EDM.GetGauge(disp_idx).DispCfg
            End If

        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Public Function GetLabel(ByVal LimitIdx As Integer) As String
        Dim ex As Exception
        Try
            '--------------------------------------------------------------------------
            '//   Now add special cases for non-primary configurations
            '//   GROBs, non-primary configurations get no changes
            '--------------------------------------------------------------------------
            PISTON_LBL(MFD_MAP_IDX.CDT_MAP_IDX) = IIf(EDM.Cfg.IAT_Enable, CDT_LABEL.ToString, CRB_LABEL.ToString)
            If EDM.Cfg.CRB_Enable And Not EDM.Cfg.CDT_Enable Then 'Special case. FAA 337 Mod
                PISTON_LBL(MFD_MAP_IDX.CDT_MAP_IDX) = CRB_LABEL
            End If
            '     is the limit index the left or right fuel level?
            If LimitIdx = MFD_MAP_IDX.LTL_MAP_IDX Or LimitIdx = MFD_MAP_IDX.RTL_MAP_IDX Then
                '     yes, is the following statement true?
                '     the aux level sensors are NOT supplied and NOT configured
                If Not EDM.Cfg.LVLL_Aux_Enable And Not EDM.Cfg.LVLR_Aux_Enable Then
                    ' With no aux sensors enabled, the two level slots get one of three label
                    ' pairs. FORWARD/AFT is used when fore-aft display is set, MAIN/AUX when the
                    ' right level is disabled, and LEFT/RIGHT otherwise. Each branch writes both
                    ' slots together, so the pair never mixes two schemes.
                    If EDM.Cfg.DisplayForeAftTanks Then
                        PISTON_LBL(MFD_MAP_IDX.LTL_MAP_IDX) = FORWARD_TANK_LABEL
                        PISTON_LBL(MFD_MAP_IDX.RTL_MAP_IDX) = AFT_TANK_LABEL
                    Else
                        If Not EDM.Cfg.LVLR_Enable Then
                            PISTON_LBL(MFD_MAP_IDX.LTL_MAP_IDX) = MAIN_LABEL
                            PISTON_LBL(MFD_MAP_IDX.RTL_MAP_IDX) = AUX_LABEL
                        Else
                            PISTON_LBL(MFD_MAP_IDX.LTL_MAP_IDX) = LVLL_LABEL
                            PISTON_LBL(MFD_MAP_IDX.RTL_MAP_IDX) = LVLR_LABEL
                        End If
                    End If
                Else
                    '     no, set the left fuel level label to LMN (Main)
                    PISTON_LBL(MFD_MAP_IDX.LTL_MAP_IDX) = MAIN_LABEL
                    '     R135's are configured with the AUX L-level as the center tank
                    '     to change this requires coding the primary value into the
                    '     data base, since we are coding the existing primary value into
                    '     the data base set label to CENTER
                    If EDM.Gauges(LimitIdx).Label = CENTER_LABEL Then
                        ' The test reads the gauge at LimitIdx, which may be either level, so the
                        ' right slot's label depends on which level index was requested.
                        PISTON_LBL(MFD_MAP_IDX.RTL_MAP_IDX) = CENTER_LABEL
                    Else
                        '     no, set the right fuel level label to AUX
                        PISTON_LBL(MFD_MAP_IDX.RTL_MAP_IDX) = AUX_LABEL
                    End If
                End If
            End If

            ' Turbine indexes are resolved in this block and never reach the piston tables below.
            ' &H16 through &H1B are the SPARE entries of TURB_DATA, which TURB_LBL does not cover.
            ' An index above &H1B, or a negative one, raises inside TURB_LBL and comes back as
            ' three dashes from the outer Catch.
            If TurbineMode() Then
                Select Case LimitIdx
                    Case TURB_DATA.MPG_IDX
                        Try
                            ' FuelUnitsIndex picks MPG, MPP, MPL or MPK. An out-of-range value
                            ' raises, and the plain MPG label is returned instead.
                            Return MPG_Strs(EDM.FuelUnitsIndex)
                        Catch ex
                            Return MPG_LABEL
                        End Try

                    Case &H16
                        Return "SPARE1"
                    Case &H17
                        Return "SPARE2"
                    Case &H18
                        Return "SPARE3"
                    Case &H19
                        Return "SPARE4"
                    Case &H1A
                        Return "SPARE5"
                    Case &H1B
                        Return "SPARE6"
                    Case Else
                        Return TURB_LBL(LimitIdx)

                End Select
            End If
            ' The miles-per label is settled before the GROB_Display, primary and twin checks, so
            ' none of those can override it.
            Select Case LimitIdx
                Case MFD_MAP_IDX.MPG_MAP_IDX
                    '--------------------------------------------------------------------------
                    '// the MPG location in the label array has no fixed label
                    '//  therefore, the Miles Per... label can change
                    '//  change the label to whatever MFD_LIMIT.FUNIT member is
                    '// set to. It could conceivably be anything!
                    '--------------------------------------------------------------------------
                    Try
                        Return MPG_Strs(EDM.FuelUnitsIndex)
                    Catch ex
                        Return MPG_LABEL
                    End Try

            End Select

            ' When GROB_Display is set, these four indexes get generic words instead of their
            ' table labels. PRESS serves both fuel pressure and oil pressure.
            If EDM.Cfg.GROB_Display Then
                Select Case LimitIdx
                    Case MFD_MAP_IDX.FUELP_MAP_IDX
                        Return "PRESS"
                    Case MFD_MAP_IDX.FF_MAP_IDX
                        Return "FLOW"
                    Case MFD_MAP_IDX.OIL_MAP_IDX
                        Return "TEMP"
                    Case MFD_MAP_IDX.OILP_MAP_IDX
                        Return "PRESS"
                End Select
            End If
            ' Primary configurations use the label stored on the EDM's gauge, unless an auto-load
            ' is running. A gauge whose label is Nothing falls through to the tables below.
            If Not AutoLoad Then
                If EDM.Cfg.IsPrimary And Not IsNothing(EDM.Gauges(LimitIdx).Label) Then
                    Return EDM.Gauges(LimitIdx).Label
                End If
            End If
            ' The left twin flag is tested first, so if both flags were set the left array would
            ' win. Otherwise the PISTON_LBL entry, possibly rewritten above, is returned. An index
            ' outside 0 to 25 raises and yields three dashes.
            If EDM.Cfg.TwinLeft Then
                Return LEFT_TWIN_LBL(LimitIdx)
            End If
            If EDM.Cfg.TwinRight Then
                Return RIGHT_TWIN_LBL(LimitIdx)
            End If

            Return PISTON_LBL(LimitIdx)

            '--------------------------------------------------------------------------
        Catch ex
            ' Any failure, including a missing EDM configuration or an out-of-range index, returns
            ' three dashes instead of throwing.
            Return "---"
        End Try
    End Function

    Public Function GetUnits(ByVal DataIdx As Integer) As String

        ' Flow units are chosen by EDM.Cfg.units_idx. An index outside 0 to 3 raises, and the
        ' fuel-flow cases then return GPH.
        Dim fuel_units() As String = {"GPH", "PPH", "LPH", "KPH"}
        Dim ex As Exception
        Dim rv As String = ""
        ' DataIdx is a TURB_DATA value in turbine mode and an EngArg value otherwise. Cases that
        ' set rv instead of returning fall through to the final Return rv. Any index not listed
        ' returns an empty string.
        If TurbineMode() Then
            Select Case DataIdx
                Case &H0, &H1
                    Return "AMP"
                Case &H14, &H15
                    Return "VDC"
                Case &H2
                    Return "MIN"
                Case &H3
                    Try
                        rv = fuel_units(EDM.Cfg.units_idx)
                    Catch ex
                        Return "GPH"
                    End Try
                ' &H4 is turbine fuel pressure and &HD is oil pressure.
                Case &H4, &HD
                    Return "PSI"

                ' The two tank levels, fuel remaining, required, reserve and used all take the
                ' EDM's current quantity unit.
                Case &H6, &H7, &HF, &H10, &H11, &H13
                    Return EDM.FuelUnits

                ' ITT (&H5) and oil temperature (&HC) follow the engine-temperature flag EGT_Is_F,
                ' not the OAT flag.
                Case &H5, &HC
                    Try
                        If EDM.Cfg.EGT_Is_F Then
                            rv = "°F"
                        Else
                            rv = "°C"
                        End If
                    Catch ex
                        Return "DEG"
                    End Try
                Case &H8
                    Try
                        rv = MPG_Strs(EDM.FuelUnitsIndex)
                    Catch ex
                        Return MPG_LABEL
                    End Try
                ' Ng (&H9), power (&HE) and torque (&H12) are shown in percent, and Np (&HA) in
                ' RPM.
                Case &H9, &HE, &H12
                    Return "%"
                Case &HA
                    Return RPM_LABEL
                Case &HB
                    Try
                        If EDM.Cfg.OAT_Is_F Then
                            rv = "°F"
                        Else
                            rv = "°C"
                        End If
                    Catch ex
                        Return "DEG"
                    End Try
            End Select
        Else
            Select Case DataIdx
                Case &H0
                    Return "AMP"
                Case &H1
                    Return "VDC"
                ' CDT, all CHT probes, CLD, DIF, EGT1 to EGT6, hottest CHT, IAT and CHT7 to EGT9
                ' share the engine-temperature scale. If reading the flag fails, rv stays empty
                ' rather than becoming DEG.
                Case &H2, &H3, &H4, &H5, &H6, &H7, &H8, &H9, &HA, &HB, &HC, &HD, &HE, &HF, &H10 _
                    , &H13, &H15, &H26, &H27, &H28, &H29, &H2A, &H2B
                    Try
                        If EDM.Cfg.EGT_Is_F Then
                            rv = "°F"
                        Else
                            rv = "°C"
                        End If
                    Catch ex
                    End Try
                Case &H11
                    Try
                        rv = fuel_units(EDM.Cfg.units_idx)
                    Catch ex
                        Return "GPH"
                    End Try

                Case &H14
                    Return HP_LABEL
                ' Both level gauges, fuel remaining, used, required and reserve take the EDM's
                ' quantity unit.
                Case &H16, &H17, &H1C, &H1F, &H22, &H23
                    Return EDM.FuelUnits

                Case &H18
                    Return "in Hg"
                Case &H19
                    Try
                        If EDM.Cfg.OAT_Is_F Then
                            rv = "°F"
                        Else
                            rv = "°C"
                        End If
                    Catch ex
                        Return "DEG"
                    End Try
                ' Oil temperature (&H1A) and TIT (&H1E) return a fixed DEG rather than a
                ' scale-specific symbol.
                Case &H1A
                    Return "DEG"
                Case &H12, &H1B
                    Return "PSI"
                Case &H1D
                    Return RPM_LABEL
                Case &H1E
                    Return "DEG"
                Case &H20
                    Return "MIN"
                Case &H21
                    Try
                        rv = MPG_Strs(EDM.FuelUnitsIndex)
                        Return rv
                    Catch ex
                        Return MPG_LABEL
                    End Try
            End Select
        End If
        Return rv
    End Function


    Public Function IsEngTempGauge(ByVal DataIdx As EngArg) As Boolean

        ' Returns True for the engine temperatures that follow the EGT_Is_F flag in GetUnits. Oil
        ' temperature, TIT and OAT are not included.
        Select Case DataIdx
            Case EngArg.CDT, EngArg.CHT1, EngArg.CHT2, EngArg.CHT3, EngArg.CHT4, EngArg.CHT5, EngArg.CHT6, EngArg.CLD, _
                EngArg.DIF, EngArg.EGT1, EngArg.EGT2, EngArg.EGT3, EngArg.EGT4, EngArg.EGT5, EngArg.EGT6, EngArg.HottestCHT, _
                EngArg.IAT, EngArg.CHT7, EngArg.CHT8, EngArg.CHT9, EngArg.EGT7, EngArg.EGT8, EngArg.EGT9
                Return True
            Case Else
                Return False
        End Select

    End Function

    Public Function GetMapIdx(ByVal DataIdx As EngArg) As DisplayMap
        ' Translates between two numberings that do not line up: EngArg.CHT1 is 3, but
        ' DisplayMap.CHT1_MAP_IDX is 4. Any argument without a case, such as Amps2 or TIT2,
        ' returns Nothing, which for this Byte-based enum is 0 (AMPS1_MAP_IDX).
        Select Case DataIdx
            Case EngArg.Amps
                Return DisplayMap.AMPS1_MAP_IDX
            Case EngArg.Batt
                Return DisplayMap.BUS1_MAP_IDX
            Case EngArg.CDT
                Return DisplayMap.CDT_MAP_IDX
            Case EngArg.CHT1
                Return DisplayMap.CHT1_MAP_IDX
            Case EngArg.CHT2
                Return DisplayMap.CHT2_MAP_IDX
            Case EngArg.CHT3
                Return DisplayMap.CHT3_MAP_IDX
            Case EngArg.CHT4
                Return DisplayMap.CHT4_MAP_IDX
            Case EngArg.CHT5
                Return DisplayMap.CHT5_MAP_IDX
            Case EngArg.CHT6
                Return DisplayMap.CHT6_MAP_IDX
            Case EngArg.CHT7
                Return DisplayMap.CHT7_MAP_IDX
            Case EngArg.CHT8
                Return DisplayMap.CHT8_MAP_IDX
            Case EngArg.CHT9
                Return DisplayMap.CHT9_MAP_IDX
            Case EngArg.CLD
                Return DisplayMap.CLD_MAP_IDX
            Case EngArg.DIF
                Return DisplayMap.DIF_MAP_IDX
            Case EngArg.EGT1
                Return DisplayMap.EGT1_MAP_IDX
            Case EngArg.EGT2
                Return DisplayMap.EGT2_MAP_IDX
            Case EngArg.EGT3
                Return DisplayMap.EGT3_MAP_IDX
            Case EngArg.EGT4
                Return DisplayMap.EGT4_MAP_IDX
            Case EngArg.EGT5
                Return DisplayMap.EGT5_MAP_IDX
            Case EngArg.EGT6
                Return DisplayMap.EGT6_MAP_IDX
            Case EngArg.EGT7
                Return DisplayMap.EGT7_MAP_IDX
            Case EngArg.EGT8
                Return DisplayMap.EGT8_MAP_IDX
            Case EngArg.EGT9
                Return DisplayMap.EGT9_MAP_IDX
            Case EngArg.FuelFlow
                Return DisplayMap.FF_MAP_IDX
            Case EngArg.FuelPressure
                Return DisplayMap.F_P_MAP_IDX
            Case EngArg.HottestCHT
                Return DisplayMap.C_H_MAP_IDX
            Case EngArg.Horsepower
                Return DisplayMap.HP_MAP_IDX
            Case EngArg.IAT
                Return DisplayMap.IAT_MAP_IDX
            Case EngArg.LVLL
                Return DisplayMap.LTL_MAP_IDX
            Case EngArg.LVLR
                Return DisplayMap.RTL_MAP_IDX
            Case EngArg.MAP
                Return DisplayMap.MAP_MAP_IDX
            Case EngArg.OAT
                Return DisplayMap.OAT_MAP_IDX
            Case EngArg.OilTemp
                Return DisplayMap.O_T_MAP_IDX
            Case EngArg.OilPressure
                Return DisplayMap.O_P_MAP_IDX
            Case EngArg.RemFuel
                Return DisplayMap.REM_MAP_IDX
            Case EngArg.RPM
                Return DisplayMap.RPM_MAP_IDX
            Case EngArg.TIT
                Return DisplayMap.TIT_MAP_IDX
            Case EngArg.FuelUsed
                Return DisplayMap.USD_MAP_IDX
            Case EngArg.FuelEnd
                Return DisplayMap.END_MAP_IDX
            Case EngArg.MPG
                Return DisplayMap.MPG_MAP_IDX
            Case EngArg.FuelReq
                Return DisplayMap.REQ_MAP_IDX
            Case EngArg.FuelRes
                Return DisplayMap.RES_MAP_IDX
            Case EngArg.LVLL_AUX
                Return DisplayMap.LTL_AUX_MAP_IDX
            Case EngArg.LVLR_AUX
                Return DisplayMap.RTL_AUX_MAP_IDX
        End Select
        Return Nothing

    End Function

    '
    '   this sub loads the specified alarm to the specified control.
    Public Sub LoadAlarmCtl(ByVal ctl As WizardPanel.TELVERIA_UpDownCtl, ByVal value As Decimal, ByVal enabled As Boolean, ByVal primary As Boolean)
        ' The value is clamped into the control's range before it is assigned, because setting
        ' Value outside Minimum..Maximum would throw. For example, with Maximum 300 a value of 350
        ' is stored as 300. The colour then encodes state, and the primary test takes precedence
        ' over the enabled test.
        Try
            If value > ctl.Maximum Then
                value = ctl.Maximum
            ElseIf value < ctl.Minimum Then
                value = ctl.Minimum
            End If
            ctl.Value = value
            '
            '   Primary value is Red on White
            If primary Then
                ctl.BackColor = System.Drawing.Color.Red
                ctl.ForeColor = System.Drawing.Color.White
            Else
                '
                '   Non-primary enabled value is Black on White
                '   
                If enabled Then
                    ctl.BackColor = System.Drawing.Color.White
                    ctl.ForeColor = System.Drawing.Color.Black
                Else
                    '
                    '   otherwise is Black on Yellow
                    '
                    ctl.BackColor = System.Drawing.Color.Yellow
                    ctl.ForeColor = System.Drawing.Color.Black
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub HideAlarmCtl(ByVal enabled As Boolean, ByRef lbl As Label, ByRef hi As WizardPanel.TELVERIA_UpDownCtl, ByRef low As WizardPanel.TELVERIA_UpDownCtl, ByRef units As Label)
        Try
            ' lbl and units are required, while hi and low may be Nothing for alarms with only one
            ' limit. If lbl is Nothing, the exception is swallowed and none of the controls
            ' change.
            lbl.Visible = enabled
            If hi IsNot Nothing Then
                hi.Visible = enabled
            End If
            If low IsNot Nothing Then
                low.Visible = enabled
            End If
            units.Visible = enabled
        Catch ex As Exception

        End Try

    End Sub


    Public Function PrimaryValue(ByVal DataIdx As EngArg) As Boolean

        ' There is no Try here, so a missing EDM.Cfg raises to the caller. A configuration that is
        ' not primary never reports a primary value.
        If Not EDM.Cfg.IsPrimary Then
            Return False
        End If
        ' A two-sided reading counts as primary if either side is; fuel pressure, for example, is
        ' primary when its low or its high limit is. Arguments without a case, such as HottestCHT
        ' or MPG, reach End Function and return False, the Boolean default.
        Select Case DataIdx
            Case EngArg.Amps
                Return EDM.Cfg.AMP1_Primary
            Case EngArg.Batt
                Return EDM.Cfg.BUS1_Lo_Primary Or EDM.Cfg.BUS1_Hi_Primary
            Case EngArg.CDT
                Return EDM.Cfg.CDT_Primary
            Case EngArg.CHT1
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT2
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT3
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT4
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT5
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT6
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT7
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT8
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CHT9
                Return EDM.Cfg.CHT_Primary
            Case EngArg.CLD
                Return EDM.Cfg.CLD_Primary
            Case EngArg.DIF
                Return EDM.Cfg.DIF_Primary
            Case EngArg.EGT1
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT2
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT3
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT4
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT5
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT6
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT7
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT8
                Return EDM.Cfg.EGT_Primary
            Case EngArg.EGT9
                Return EDM.Cfg.EGT_Primary
            Case EngArg.FuelFlow
                Return EDM.Cfg.FFLW_Primary
            Case EngArg.FuelPressure
                Return EDM.Cfg.FP_LO_Primary Or EDM.Cfg.FP_HI_Primary
            Case EngArg.IAT
                Return EDM.Cfg.IAT_Primary
            Case EngArg.LVLL
                Return EDM.Cfg.LVLL_Primary
            Case EngArg.LVLR
                Return EDM.Cfg.LVLR_Primary
            Case EngArg.MAP
                Return EDM.Cfg.MAP_Primary
            Case EngArg.OAT
                Return EDM.Cfg.OAT_Primary
            Case EngArg.OilTemp
                Return EDM.Cfg.OILT_Hi_Primary Or EDM.Cfg.OILT_Lo_Primary
            Case EngArg.OilPressure
                Return EDM.Cfg.OILP_Hi_Primary Or EDM.Cfg.OILP_Lo_Primary
            Case EngArg.RemFuel
                Return EDM.Cfg.REM_Primary
            Case EngArg.RPM
                Return EDM.Cfg.RPM_Primary
            Case EngArg.TIT
                Return EDM.Cfg.TIT1_Primary Or EDM.Cfg.TIT2_Primary
            Case EngArg.FuelUsed
                Return EDM.Cfg.USD_Primary
            Case EngArg.FuelReq
                Return EDM.Cfg.REQ_Primary
            Case EngArg.FuelRes
                Return EDM.Cfg.RES_Primary
        End Select

    End Function


    Public Function TurbineMode() As Boolean
        Try

            ' IIf evaluates both arguments, so when EDM is Nothing the EDM.Cfg access still runs
            ' and raises. The Catch then returns False, which matches the first argument anyway.
            ' KeyMaker overrides the configuration and forces piston mode.
            Dim res As Boolean = IIf(EDM Is Nothing, False, EDM.Cfg.Turbine_EDM)
            If KeyMaker Then
                Return False
            Else
                Return res
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function HighLimitRequired(ByVal DataIdx As Integer) As Boolean
        Try
            ' DataIdx is a TURB_DATA value in turbine mode and an EngArg value otherwise. Among
            ' the CHT and EGT probes, only CHT1 and EGT1 return True. If an exception occurs, End
            ' Function returns False.
            If TurbineMode() Then
                Select Case DataIdx
                    Case TURB_DATA.AMPS1_IDX
                        Return True
                    Case TURB_DATA.BATT1_IDX
                        Return True
                    Case TURB_DATA.FUEL_PRES_IDX
                        Return True
                    Case TURB_DATA.OILT_IDX
                        Return True
                    Case TURB_DATA.OILP_IDX
                        Return True
                    Case Else
                        Return False
                End Select
            End If

            Select Case DataIdx
                Case EngArg.Amps
                    Return True

                Case EngArg.Batt
                    Return True

                Case EngArg.CHT1
                    Return True

                Case EngArg.CLD
                    Return True
                Case EngArg.DIF
                    Return True

                Case EngArg.FuelPressure
                    Return True

                Case EngArg.MAP
                    Return True

                Case EngArg.OilTemp
                    Return True

                Case EngArg.OilPressure
                    Return True

                Case EngArg.RPM
                    Return True

                Case EngArg.TIT
                    Return True

                Case EngArg.EGT1
                    Return True

                Case Else
                    Return False

            End Select
        Catch ex As Exception

        End Try

    End Function


    Public Function LowLimitRequired(ByVal DataIdx As Integer) As Boolean
        Try
            ' The turbine branch requires a low limit for both batteries, endurance, fuel
            ' remaining, fuel pressure, oil temperature, oil pressure and fuel flow.
            If TurbineMode() Then
                Select Case DataIdx
                    Case TURB_DATA.BATT1_IDX, TURB_DATA.BATT2_IDX
                        Return True
                    Case TURB_DATA.FUEL_END_IDX
                        Return True
                    Case TURB_DATA.FUEL_REM_IDX
                        Return True
                    Case TURB_DATA.FUEL_PRES_IDX
                        Return True
                    Case TURB_DATA.OILT_IDX
                        Return True
                    Case TURB_DATA.OILP_IDX
                        Return True
                    Case TURB_DATA.FUEL_FLOW_IDX
                        Return True
                    Case Else
                        Return False
                End Select
            End If
            Select Case DataIdx
                Case EngArg.Batt
                    Return True

                Case EngArg.FuelEnd
                    Return True

                Case EngArg.RemFuel
                    Return True
                Case EngArg.FuelPressure
                    Return True

                Case EngArg.OilTemp
                    Return True

                Case EngArg.OilPressure
                    Return True


                Case EngArg.FuelFlow
                    Return True

                ' A low limit on the levels is required only when EDM.FullVersion is above &H1A4FF
                ' and the matching alarm flag is set. The left flag covers both main levels and
                ' the right flag both aux levels. If either check fails, or an exception occurs,
                ' control leaves the Select and the function returns False.
                Case EngArg.LVLL, EngArg.LVLR
                    Try
                        If EDM.FullVersion > &H1A4FF AndAlso EDM.Cfg.LVLL_Alarm_Enable Then   '// fixed in pgm ver 1.07_775
                            Return True
                        End If
                    Catch ex As Exception
                    End Try

                Case EngArg.LVLL_AUX, EngArg.LVLR_AUX
                    Try
                        If EDM.FullVersion > &H1A4FF AndAlso EDM.Cfg.LVLR_Alarm_Enable Then   '// fixed in pgm ver 1.07_775
                            Return True
                        End If
                    Catch ex As Exception
                    End Try

                Case Else
                    Return False
            End Select
        Catch ex As Exception

        End Try
    End Function

    Public Function HighLimitPrimary(ByVal DataIdx As EngArg) As Boolean
        Try
            If Not EDM.Cfg.IsPrimary Then
                Return False
            End If
            ' This is the upper-limit counterpart of PrimaryValue. Two-sided readings test only
            ' their high flag (FP_HI_Primary, OILT_Hi_Primary), while amps and bus volts check
            ' both units. Any exception, including a missing EDM.Cfg, returns False.
            Select Case DataIdx
                Case EngArg.Amps
                    Return EDM.Cfg.AMP1_Primary Or EDM.Cfg.AMP2_Primary
                Case EngArg.Batt
                    Return EDM.Cfg.BUS1_Hi_Primary Or EDM.Cfg.BUS2_Hi_Primary
                Case EngArg.CHT1
                    Return EDM.Cfg.CHT_Primary
                Case EngArg.CLD
                    Return EDM.Cfg.CLD_Primary
                Case EngArg.DIF
                    Return EDM.Cfg.DIF_Primary
                Case EngArg.FuelPressure
                    Return EDM.Cfg.FP_HI_Primary
                Case EngArg.MAP
                    Return EDM.Cfg.MAP_Primary
                Case EngArg.OilTemp
                    Return EDM.Cfg.OILT_Hi_Primary
                Case EngArg.OilPressure
                    Return EDM.Cfg.OILP_Hi_Primary
                Case EngArg.RPM
                    Return EDM.Cfg.RPM_Primary
                Case EngArg.TIT
                    Return EDM.Cfg.TIT1_Primary Or EDM.Cfg.TIT2_Primary
                Case Else
                    Return False

            End Select
        Catch ex As Exception
            Return False
        End Try

    End Function

    '
    '   This function replaces all the various low limit primary calls
    '   Called from many pgms, including loadMFDLimits.vb
    Public Function LowLimitPrimary(ByVal DataIdx As EngArg) As Boolean
        Try

            If Not EDM.Cfg.IsPrimary Then
                Return False
            End If

            ' Low-side counterpart, where two-sided readings test only their low flag. Fuel flow
            ' has a single primary flag, which serves both its limits.
            Select Case DataIdx

                Case EngArg.Batt
                    Return EDM.Cfg.BUS1_Lo_Primary Or EDM.Cfg.BUS2_Lo_Primary
                Case EngArg.FuelEnd
                    Return EDM.Cfg.MIN_Primary
                Case EngArg.RemFuel
                    Return EDM.Cfg.REM_Primary
                Case EngArg.FuelReq
                    Return EDM.Cfg.REQ_Primary
                Case EngArg.FuelRes
                    Return EDM.Cfg.RES_Primary
                Case EngArg.FuelPressure
                    Return EDM.Cfg.FP_LO_Primary '  7.
                Case EngArg.OilTemp
                    Return EDM.Cfg.OILT_Lo_Primary '  12.
                Case EngArg.OilPressure
                    Return EDM.Cfg.OILP_Lo_Primary '  13.
                Case EngArg.FuelFlow
                    Return EDM.Cfg.FFLW_Primary '  4.
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function MinimumValue(ByVal LimitIdx As MFD_MAP_IDX) As Double

        ' Turbine limits are not bounded per index: every turbine index gets -9999 here and 9999
        ' in MaximumValue. Piston bounds follow MFD_MAP_IDX, temperatures bottom out at -99, and
        ' any index not listed gets -999.
        If TurbineMode() Then
            Return -9999
        End If
        Select Case LimitIdx
            Case MFD_MAP_IDX.AMPS_MAP_IDX ' 0
                Return -300
            Case MFD_MAP_IDX.BAT_MAP_IDX
                Return 0       '// lower limit for battery voltage display
            Case MFD_MAP_IDX.CDT_MAP_IDX
                Return -99
            Case MFD_MAP_IDX.CHT_MAP_IDX
                Return -99      '// lowest value for EGT is -99
            Case MFD_MAP_IDX.CLD_MAP_IDX
                Return -99      '// lowest value for EGT is -99
            Case MFD_MAP_IDX.DIF_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.EGT_MAP_IDX
                Return -99

            Case MFD_MAP_IDX.FF_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.FUELP_MAP_IDX

                ' Diesel engines allow fuel pressure down to -10. If the flag cannot be read, the
                ' normal floor of 0 applies.
                Try
                    If EDM.Cfg.Diesel_Enable Then
                        Return -10
                    End If
                Catch ex As Exception
                End Try

                Return 0
            Case MFD_MAP_IDX.HCHT_MAP_IDX
                Return -99
            Case MFD_MAP_IDX.MAP_MAP_IDX
                Return 0
        '--------------------------------------------------------------------------
            Case MFD_MAP_IDX.IAT_MAP_IDX
                Return -99
            Case MFD_MAP_IDX.LTL_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.RTL_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.OAT_MAP_IDX
                Return -99
            Case MFD_MAP_IDX.OIL_MAP_IDX
                Return -99
            Case MFD_MAP_IDX.OILP_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.REM_MAP_IDX
                Return 0 '// minimum value for fuel remaining
            Case MFD_MAP_IDX.RPM_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.TIT_MAP_IDX
                Return -99
            Case MFD_MAP_IDX.USD_MAP_IDX
                Return 0 '//  minimum value for fuel used
            Case MFD_MAP_IDX.END_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.MPG_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.REQ_MAP_IDX
                Return 0
            Case MFD_MAP_IDX.RES_MAP_IDX
                Return 0
            Case Else
                Return -999

        End Select
    End Function

    '//************************************************************************
    '//  This function returns the maximum value for a specified EDM
    '// its purpose is to eliminate separate limit checking for different
    '// EDM models.
    '//
    Public Function MaximumValue(ByVal LimitIdx As MFD_MAP_IDX) As Double
        ' A piston index not listed here reaches End Function and returns 0.0, the Double default.
        If TurbineMode() Then
            Return 9999
        End If
        Select Case LimitIdx
            Case MFD_MAP_IDX.AMPS_MAP_IDX
                Return 300
            Case MFD_MAP_IDX.BAT_MAP_IDX
                Return 48      '// upper limit for battery voltage display
            Case MFD_MAP_IDX.CDT_MAP_IDX
                Return 999
            Case MFD_MAP_IDX.CHT_MAP_IDX
                Return 3000
            Case MFD_MAP_IDX.CLD_MAP_IDX
                Return 3000
            Case MFD_MAP_IDX.DIF_MAP_IDX
                Return 2000
            Case MFD_MAP_IDX.EGT_MAP_IDX
                Return 3000
            Case MFD_MAP_IDX.FF_MAP_IDX
                Return 100
            Case MFD_MAP_IDX.FUELP_MAP_IDX
                Try
                    ' The fuel-pressure ceiling depends on the configured transducer number from 1
                    ' to 5. Any other number, or a failure to read it, falls through to 30.
                    Select Case EDM.Cfg.FPTransducer
                        Case 1
                            Return 40
                        Case 2
                            Return 40
                        Case 3
                            Return 150
                        Case 4
                            Return 100
                        Case 5
                            Return 200
                        Case Else

                    End Select
                Catch ex As Exception
                End Try
                '--------------------------------------------------------------------------
                '//ORDER IS GSI_20 then GSI 40
                '// the default FPTransducer for 1978-1982 was GSI-20 configured as
                '//  10-30; and these EDMs can be upgraded to the GSI-40.
                '*****DO NOT change back to 1 unless you know EXACTLY what you are doing!!!!!!
                '--------------------------------------------------------------------------
                Return 30
            Case MFD_MAP_IDX.HCHT_MAP_IDX
                Return 3000
            Case MFD_MAP_IDX.MAP_MAP_IDX
                Try

                    ' Diesel raises the manifold-pressure ceiling from 99.9 to 105. If the flag
                    ' cannot be read, 99.9 is used.
                    If EDM.Cfg.Diesel_Enable Then
                        Return 105.0
                    End If
                Catch ex As Exception
                End Try
                Return 99.9
        '--------------------------------------------------------------------------
            Case MFD_MAP_IDX.IAT_MAP_IDX
                Return 999
            Case MFD_MAP_IDX.LTL_MAP_IDX
                Return 999
            Case MFD_MAP_IDX.RTL_MAP_IDX
                Return 999
            Case MFD_MAP_IDX.OAT_MAP_IDX
                Return 200
            Case MFD_MAP_IDX.OIL_MAP_IDX
                Return 300
            Case MFD_MAP_IDX.OILP_MAP_IDX
                Return 300
            Case MFD_MAP_IDX.REM_MAP_IDX
                Return 999 '// maximum value for fuel remaining
            Case MFD_MAP_IDX.RPM_MAP_IDX
                Return 4000
            Case MFD_MAP_IDX.TIT_MAP_IDX
                Return 3000
            Case MFD_MAP_IDX.USD_MAP_IDX
                Return 999.0
            Case MFD_MAP_IDX.END_MAP_IDX
                Return 999.0
            Case MFD_MAP_IDX.MPG_MAP_IDX
                Return 100.0
            Case MFD_MAP_IDX.REQ_MAP_IDX
                Return 999
            Case MFD_MAP_IDX.RES_MAP_IDX
                Return 999
        End Select
    End Function
    ' This function returns the limit step for a particular limit
    ' The map index is the byte value used to index the particular limit
    ' setting array.
    Public Function GetLimitStep(ByVal map_idx As Integer) As Double
        '
        Try
            ' turbine_steps has 22 entries, covering TURB_DATA 0 to &H15; piston_steps has 26,
            ' covering MFD_MAP_IDX 0 to &H19. An index beyond either table, such as a SPARE
            ' turbine index, raises, and the function returns 0.0. For example, turbine ITT_IDX
            ' (5) steps by 10.0 and piston BAT_MAP_IDX (1) by 0.5.
            If TurbineMode() Then
                Dim turbine_steps() As Double = {5.0, 5.0, 1.0, 0.5, 0.5, 10.0, 0.5, 0.5, 1.0, 0.5, 10.0, 0.5, 5.0, 1.0, 0.5, 1.0, 1.0, 1.0, 0.1, 1.0, 0.5, 0.5}
                '
                '   This table is arranged in turbine data indexes
                Return turbine_steps(map_idx)
            End If
            '
            '   This table is arranged in MFD_MAP indexes
            Dim piston_steps() As Double = {5.0, 0.5, 1.0, 5.0, 5.0, 10.0, 10.0, 1.0, 0.5, 5.0, 1.0, 1.0, 1.0, 1.0, 0.5, 1.0, 5.0, 1.0, 1.0, 10.0, 10.0, 1.0, 1.0, 1.0, 1.0, 1.0}
            Return piston_steps(map_idx)
            '
        Catch ex As Exception
        End Try
        Return 0.0


    End Function

    Public Function Get16(ByRef HighByte As Byte, ByVal LowByte As Byte) As Short

        ' Combines two bytes high-first and reads the result as a signed 16-bit number. High &HFF
        ' with low &HFE gives 65534, which is above 32767 and so becomes -2. The arithmetic runs
        ' in Integer, so the intermediate value never overflows.
        Dim short_value As Integer = 0

        short_value = (HighByte * 256) + LowByte

        If short_value > 32767 Then

            short_value = short_value - 65536

        End If

        Return short_value
    End Function

    Public Function GetLongValue(ByRef Data() As Byte, ByVal Index As Short) As Long
        Dim inx As Short
        Dim value As Long

        ' Reads four bytes starting at Index, most significant first, so bytes 0, 0, 1, 2 give
        ' 258. The value is treated as unsigned in a Long, so &HFF four times gives 4294967295.
        ' Index + 3 must lie within Data, or the access raises.
        inx = Index
        value = (((CLng(Data(inx)) * 256) + Data(inx + 1)) * 256 + Data(inx + 2)) * 256 + Data(inx + 3)
        Return value
    End Function


    Public Function ColorLookup(ByVal value As Byte) As System.Drawing.Color
        '
        '   Return RGB color for U-LIMIT, L-LIMIT status
        '
        Select Case (value And &H7)
            Case &H0
                Return System.Drawing.Color.DarkSlateGray
            Case &H1
                Return System.Drawing.Color.Lime    '// green
            Case &H2
                Return System.Drawing.Color.Yellow    '//  Not used
            Case &H3
                Return System.Drawing.Color.Red
            Case &H4
                Return System.Drawing.Color.White
            Case &H5
                Return System.Drawing.Color.Blue

        End Select

    End Function

    ''' <summary>
    ''' Matching ignores case and surrounding spaces, so " red " gives the red code. Any
    ''' unrecognised name yields the green code. The Int32 constants narrow to Byte without loss,
    ''' because every one of them is below 256.
    ''' </summary>
    Public Function ColorNoLookup(ByVal value As String) As Byte
        '
        '   Return bit map value for U-LIMIT, L-LIMIT status
        '
        Select Case value.Trim.ToUpper
            Case "CLEAR"
                Return TELVERIA_CLEAR
            Case "GREEN"
                Return TELVERIA_GREEN    '// green
            Case "YELLOW"
                Return TELVERIA_YELLOW    '//  Not used
            Case "RED"
                Return TELVERIA_RED
            Case "WHITE"
                Return TELVERIA_WHITE
            Case "BLUE"
                Return TELVERIA_BLUE
        End Select
        Return TELVERIA_GREEN
    End Function

    ''' <summary>
    ''' Matches on Color.ToString, which produces "Color [Name]" only for named colours. A colour
    ''' built from ARGB numbers, even with the same components as Lime, produces a different string
    ''' and yields the green code.
    ''' </summary>
    Public Function ColorNoLookup(ByVal value As System.Drawing.Color) As Int32
        '
        '   Return bit map value for U-LIMIT, L-LIMIT status
        '
        Select Case value.ToString
            Case "Color [DarkSlateGray]"
                Return TELVERIA_CLEAR
            Case "Color [Lime]"
                Return TELVERIA_GREEN    '// green
            Case "Color [Yellow]"
                Return TELVERIA_YELLOW    '//  Not used
            Case "Color [Red]"
                Return TELVERIA_RED
            Case "Color [White]"
                Return TELVERIA_WHITE
            Case "Color [Blue]"
                Return TELVERIA_BLUE
        End Select
        Return TELVERIA_GREEN
    End Function


    Public Function OnDisplay(ByVal limit_idx As MFD_MAP_IDX) As Boolean
        Dim idx As Byte
        Dim g As Gauge
        ' Scans display slots 0 through &HB (12 slots) and reports whether any of them uses
        ' limit_idx. Several MFD_MAP_IDX names share a value, so asking for TIT2 also finds a
        ' gauge set to TIT1.
        For idx = 0 To &HB
            g = EDM.GetGauge(idx)

            If g.DispCfg.limit_idx = limit_idx Then
                Return True
            End If
        Next
        Return False
    End Function


    Private Sub DbgLocate()
        Try
            '
            '   Locate debugger below the wizard form
            Dim X As Integer = WizardForm.Location.X
            ' Places the window flush under the wizard's bottom edge, with the left edges aligned.
            ' Any failure, such as WizardForm being Nothing, leaves the window where it was.
            Dim Y As Integer = WizardForm.Location.Y + WizardForm.Height
            Dim Pt As New System.Drawing.Point(X, Y)
            Dbg.Location = Pt
        Catch ex As Exception
        End Try
    End Sub


    Public Sub DbgOut(ByVal msg As String)
        ' Writes only when the DebugLevel setting is positive and no auto-load is running. The
        ' window is created on first use and realigned under the wizard after each write. If
        ' anything fails, the window is closed and cleared, so the next call builds a fresh one.
        If My.Settings.DebugLevel > 0 And Not AutoLoad Then
            Try
                If Dbg Is Nothing Then
                    Dbg = New DbgMsg
                    Dbg.Show()
                End If
                Dbg.Write(msg)
                DbgLocate()
            Catch ex As Exception
                Try
                    Dbg.Close()
                    Dbg = Nothing
                Catch ex1 As Exception
                End Try
            End Try
        End If
    End Sub
    '
    '   This function sends specified message to Dbg window, if true
    Public Sub StatusOut(ByVal msg As String)
        ' StatusOut is gated by the ExtendedStatus setting and shares DbgOut's Dbg window. A new
        ' window is placed under the wizard only when it is created, or at (0, 0) if the wizard's
        ' position cannot be read; later writes do not move it.
        If My.Settings.ExtendedStatus Then
            Try
                If Dbg Is Nothing Then
                    Dim X As Integer = 0
                    Dim Y As Integer = 0
                    Try

                        X = WizardForm.Location.X
                        Y = WizardForm.Location.Y + WizardForm.Height
                    Catch ex As Exception

                    End Try
                    Dbg = New DbgMsg
                    Dim Pt As New System.Drawing.Point(X, Y)
                    Dbg.Location = Pt
                    Dbg.Show()
                End If

                Dbg.Write(msg)

            Catch ex As Exception
                Try
                    Dbg.Close()
                    Dbg = Nothing
                Catch ex1 As Exception
                End Try

            End Try
        End If
    End Sub

    Public Function DesktopWidth() As Integer
        ' Screen.GetBounds with a point returns the bounds of the display that contains the point.
        ' These functions therefore measure the screen at the desktop origin (0, 0), not the whole
        ' virtual desktop.
        Dim pt As New System.Drawing.Point(0, 0)
        Return Screen.GetBounds(pt).Width
    End Function

    Public Function DesktopHeight() As Integer
        Dim pt As New System.Drawing.Point(0, 0)
        Return Screen.GetBounds(pt).Height
    End Function

    Public Function OnDesktop(ByVal x_pos As Integer, ByVal y_pos As Integer) As Boolean
        Dim pt As New System.Drawing.Point(0, 0)
        ' A point that lies only on another monitor therefore returns False.
        Return Screen.GetBounds(pt).Contains(x_pos, y_pos)
    End Function

    Private Function ConvertEngineTempValue(ByRef val As Short, ByVal NewTempIsF As Boolean, ByVal round As Short, ByVal mult As Short) As Short
        ' Adds round before converting, then truncates down to a multiple of mult using integer
        ' division. Fahrenheit to Celsius with round 3 and mult 5: 380 + 3 = 383, F_to_C gives
        ' 195, and 195 \ 5 * 5 = 195. Celsius to Fahrenheit with round 5 and mult 10: 200 + 5 =
        ' 205, C_to_F gives 401, which truncates to 400.
        If NewTempIsF Then
            Return CShort((C_to_F(val + round) \ mult) * mult)
        Else
            Return CShort((F_to_C(val + round) \ mult) * mult)
        End If
    End Function

    Public Sub ConvertEngineTempScale(ByRef g As Gauge, ByVal NewTempIsF As Boolean)
        Dim l As LimitData
        Dim idx As Integer
        Dim step_val As Integer
        Dim round_val As Integer
        Try

            ' The first pass picks the limit record and step for gauges that have temperature
            ' limits and returns early for all others. Turbine mode converts only ITT (5) and oil
            ' temperature (12), taking the step from GetLimitStep and setting round_val to half
            ' the step rounded up. ITT therefore steps by 10 with rounding 5, and oil temperature
            ' by 5 with rounding 3.
            If TurbineMode() Then

                If g.DispCfg.data_idx = 5 Or g.DispCfg.data_idx = 12 Then
                    l = EDM.Limits(g.DispCfg.limit_idx)
                    step_val = CInt(GetLimitStep(g.DispCfg.data_idx))
                    round_val = (step_val + 1) \ 2
                Else
                    Return
                End If
            Else
                ' Piston data indexes are EngArg values. CDT, CHT1 to CHT6, CLD, hottest CHT, IAT
                ' and oil temperature use 5-degree steps. DIF, EGT1 to EGT6, TIT and EGT7 to EGT9
                ' use 10-degree steps.
                Select Case g.DispCfg.data_idx
                    Case 2, 3, 4, 5, 6 _
                        , 7, 8, 9, 19, 21, 26
                        l = EDM.Limits(g.DispCfg.limit_idx)
                        step_val = 5
                        round_val = 3
                    Case 10, 11, 12, 13, 14, 15 _
                        , 16, 30, 41, 42, 43
                        l = EDM.Limits(g.DispCfg.limit_idx)
                        step_val = 10
                        round_val = 5
                    Case Else
                        Return
                End Select
            End If
            ' Scalar limits held in EDM.Cfg are converted here, so they stay in the same scale as
            ' the range table. In piston mode, indexes without such a scalar, such as CHT2 or
            ' EGT3, skip this Select but still have their range table converted below.
            If TurbineMode() Then
                Select Case g.DispCfg.data_idx
                    Case TURB_DATA.ITT_IDX
                        EDM.Cfg.ITT_lim = ConvertEngineTempValue(EDM.Cfg.ITT_lim, NewTempIsF, round_val, step_val)
                    Case TURB_DATA.OILT_IDX
                        EDM.Cfg.oilt_hi = ConvertEngineTempValue(EDM.Cfg.oilt_hi, NewTempIsF, round_val, step_val)
                        EDM.Cfg.oilt_lo = ConvertEngineTempValue(EDM.Cfg.oilt_lo, NewTempIsF, round_val, step_val)
                    Case Else
                        Return
                End Select

            Else
                Select Case g.DispCfg.data_idx
                    Case EngArg.CDT
                        EDM.Cfg.cdt_limit = ConvertEngineTempValue(EDM.Cfg.cdt_limit, NewTempIsF, round_val, step_val)
                    Case EngArg.CHT1
                        EDM.Cfg.hi_cht = ConvertEngineTempValue(EDM.Cfg.hi_cht, NewTempIsF, round_val, step_val)
                    Case EngArg.CLD
                        EDM.Cfg.hi_cld = ConvertEngineTempValue(EDM.Cfg.hi_cld, NewTempIsF, round_val, step_val)
                    Case EngArg.OilTemp
                        EDM.Cfg.oilt_hi = ConvertEngineTempValue(EDM.Cfg.oilt_hi, NewTempIsF, round_val, step_val)
                        EDM.Cfg.oilt_lo = ConvertEngineTempValue(EDM.Cfg.oilt_lo, NewTempIsF, round_val, step_val)
                    Case EngArg.DIF
                        EDM.Cfg.egt_dif = ConvertEngineTempValue(EDM.Cfg.egt_dif, NewTempIsF, round_val, step_val)
                    Case EngArg.TIT
                        EDM.Cfg.hi_tit = ConvertEngineTempValue(EDM.Cfg.hi_tit, NewTempIsF, round_val, step_val)
                End Select
            End If
            ' Every entry of the limit's range table, from 0 to RangeCnt - 1, is converted with
            ' the same rounding and step. Nothing here checks the current scale, so calling twice
            ' with the same NewTempIsF converts twice. Callers must therefore call it only when
            ' the scale actually changes.
            For idx = 0 To l.RangeCnt - 1
                l(idx) = ConvertEngineTempValue(l(idx), NewTempIsF, round_val, step_val)
            Next
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' CInt rounds to the nearest integer and sends halves to the even value. For example, 100 °F
    ''' gives 68 / 1.8 = 37.78, which is returned as 38.
    ''' </summary>
    Public Function F_to_C(ByVal degrees_F As Integer) As Integer
        '
        '   Convert Fahrenheit temperature to Centigrade
        '
        Dim degrees_C As Integer = CInt((degrees_F - 32) / 1.8)
        Return degrees_C

    End Function
    ''' <summary>
    ''' Uses the same rounding: 38 °C gives 68.4 + 32 = 100.4, returned as 100. A round trip is not
    ''' always exact, though: 101 °F converts to 38 and comes back as 100.
    ''' </summary>
    Public Function C_to_F(ByVal degrees_C As Integer) As Integer
        '
        '   Converts Centigrade to Fahrenheit
        '
        Dim degrees_F As Integer = CInt((degrees_C * 1.8) + 32)
        Return degrees_F

    End Function
    Public Function OKtoChange(ByVal LimitIdx As Integer) As Boolean
        '
        '	initially reject, ie don't allow changes
        '
        '  Added code for OSW function so that any engine, piston or TURBINE MFD can program it
        '
        If PrimaryCfgLocked() Then
            ' On a locked primary configuration, an EDM whose FullVersion exceeds &H1A52A decides
            ' per limit through EDM.IsPrimary, and limits that are not primary fall through to
            ' True. Older versions allow only indexes 0 and 15, which are AMPS_MAP_IDX and
            ' OAT_MAP_IDX in piston numbering, and refuse every other index. An unlocked
            ' configuration, including any during auto-load, accepts every change.
            If EDM.FullVersion > &H1A52A Then
                If EDM.IsPrimary(LimitIdx) Then
                    Return False
                End If
            Else

                If LimitIdx = 0 Then '// il, all 300 amps
                    Return True
                End If
                If LimitIdx = 15 Then
                    Return True
                End If
                Return False
            End If
        End If
        '
        Return True

    End Function



End Module
