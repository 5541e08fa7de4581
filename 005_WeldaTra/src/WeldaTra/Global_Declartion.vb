Option Explicit On
Imports RemoteClass.Entity
Imports System.Security.Cryptography
Namespace WeldaTra
''' <summary>
''' Holds session-wide settings as instance members with no Shared state, so forms see the same
''' values only while they share one instance. Every property stores and returns its value as given,
''' with no checks.
''' </summary>
Public Class Global_Declartion
    ''' <summary>
    ''' Backs Global_PrintForm, whose name does not match this field's. It starts as "", so a read
    ''' before any set gets an empty string rather than Nothing.
    ''' </summary>
    Private Global_Print_Form As String = ""
    ''' <summary>
    ''' A read before any set returns 0, the same value a caller would get after setting 0. Callers
    ''' cannot tell "not chosen yet" from an explicit 0 through this property alone.
    ''' </summary>
    Private m_Global_CompanyID As Integer = 0
    ''' <summary>
    ''' Kept apart from m_Global_CompanyType and m_Global_FBT_CompanyType; setting one of these
    ''' properties never updates the others.
    ''' </summary>
    Private m_Global_Company_Type As String = ""
    ''' <summary>
    ''' A whole-number year such as 2010 stored in this Double reads back exactly. Double holds
    ''' every integer up to 2^53 without loss, so only fractional values could drift.
    ''' </summary>
    Private m_Global_FYear As Double = 0.0
    ''' <summary>
    ''' Only a stored flag. Setting it opens, tests or closes no connection, and nothing in this
    ''' class resets it, so it keeps its last value until a caller changes it.
    ''' </summary>
    Private m_Global_IsDatabase_Connected As Boolean = False
    ''' <summary>
    ''' This field and the two below start as "" and are returned exactly as set. This class
    ''' performs no trimming, case change or validation.
    ''' </summary>
    Private m_Global_Assessee_Info As String = ""
    Private m_Global_Assessee_Type As String = ""
    Private m_Global_Form_Type As String = ""
    ''' <summary>
    ''' Kept apart from m_Global_CompanyID. Setting either ID leaves the other at its previous
    ''' value, which is 0 if it was never set.
    ''' </summary>
    Private m_Global_OrganisationID As Integer = 0
    Private m_Global_CompanyOrIndividual As Integer = 0
    Private m_Global_CompanyOrIndividualType As Integer = 0
    Private m_Global_CompanyOrIndividualTemp As Integer = 0
    ''' <summary>
    ''' The spelling "Oraganisation" in this field and its property must be used as it stands by
    ''' callers. The address below follows the same spelling.
    ''' </summary>
    Private m_Global_OraganisationName As String = ""
    Private m_Global_OraganisationAddress As String = ""
    ''' <summary>
    ''' Separate from m_Global_OraganisationName; filling one leaves the other as it was.
    ''' </summary>
    Private m_Global_CompanyName As String = ""
    Private m_Global_CompanyType As String = ""
    Private m_Global_FBT_CompanyType As String = ""
    ''' <summary>
    ''' Starts at 0 and is only stored and returned. Nothing here compares it with a previous value
    ''' or clears it after it is read.
    ''' </summary>
    Private m_Global_ChangedHeadID As Integer = 0
    ''' <summary>
    ''' Starts False and is only changed through Global_ReturnFiled. No method here sets it as a
    ''' side effect.
    ''' </summary>
    Private m_Global_ReturnFiled As Boolean = False
    ''' <summary>
    ''' Not linked to IsCalculation_Lasttime below. Because each is set separately, both can be True
    ''' at once, or both False, with nothing here preventing it.
    ''' </summary>
    Private IsStop_Calculation As Boolean = False
    ''' <summary>
    ''' The only flag that starts True, so a read before any set sees True.
    ''' </summary>
    Private IsCalculation_Lasttime As Boolean = True
    ''' <summary>
    ''' Starts False, independent of the calculation flags above. Setting it leaves them untouched.
    ''' </summary>
    Private IsStop_Rounding As Boolean = False
    ''' <summary>
    ''' The three Stop flags are independent and start False; setting one never touches the others.
    ''' </summary>
    Private Stop_234A As Boolean = False
    Private Stop_234B As Boolean = False
    Private Stop_234C As Boolean = False
    ''' <summary>
    ''' Held apart from m_Glb_Ded80G. Storing a total here does not change that deduction, and
    ''' storing the deduction does not change this total.
    ''' </summary>
    Private Schedule80G_GrandtotalIncome As Double = 0.0
    ''' <summary>
    ''' Until set, AssessmentDate reads as DateTime.MinValue, not the current date.
    ''' </summary>
    Private AssessmentFlag As DateTime
    ''' <summary>
    ''' Deduction totals start at 0.0 and are stored one by one; nothing in this class adds them
    ''' together.
    ''' </summary>
    Private m_Glb_Ded80G As Double = 0.0
    Private m_Glb_Ded80IA As Double = 0.0
    Private m_Glb_Ded80IB As Double = 0.0
    Private m_Glb_Ded80IC As Double = 0.0
    Private m_Glb_Ded10A As Double = 0.0
    Private m_Glb_Ded10AA As Double = 0.0
    Private m_Glb_Ded10BA As Double = 0.0
    Private m_Glb_Ded10B As Double = 0.0
    Private m_Glb_Ded80C As Double = 0.0
    ''' <summary>
    ''' The ratios start at 0.0, so scaling by one before it is set collapses the size: an 800-pixel
    ''' width times 0.0 gives 0.
    ''' </summary>
    Private Global_WIDTH_RATIO As Double = 0.0
    ''' <summary>
    ''' The height ratio is set and read on its own. Setting the width ratio leaves this at 0.0, so
    ''' a 600-pixel height times this still gives 0 until it is set too.
    ''' </summary>
    Private Global_HEIGHT_RATIO As Double = 0.0
    ''' <summary>
    ''' A separate ratio from Global_WIDTH_RATIO. Setting GLB_WIDTH_RATIO does not change
    ''' MDLWidthRatio, so each must be set on its own.
    ''' </summary>
    Private MDLWidth_Ratio As Double = 0.0
    ''' <summary>
    ''' Held as an Integer that starts at 0. Any integer is stored as given, with no range check
    ''' against a list of themes.
    ''' </summary>
    Private Glb_theme_name As Integer = 0
    ''' <summary>
    ''' Only stored here. This class does not apply the value to any text; callers read it and act
    ''' on it themselves.
    ''' </summary>
    Private m_Glb_Comp_TextCase As String = ""
    Private m_Global_IndividualEfillingUsername As String = ""
    ''' <summary>
    ''' Stored and returned exactly as set; this class does not transform or clear it.
    ''' </summary>
    Private m_Global_IndividualEfillingPassword As String = ""
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private lines around it.
    ''' </summary>
    Dim m_Global_CancelUploading As Boolean = False
    ''' <summary>
    ''' Stored as Double even though the property exposes Decimal; see Global_RateOfServicetax.
    ''' </summary>
    Private m_Global_RateOfServicetax As Double
    ''' <summary>
    ''' These fields have no initialiser, so they start at 0.
    ''' </summary>
    Private m_Global_IsApplicableServicetax As Integer
    ''' <summary>
    ''' Bill and month indexes start at 0 and are stored with no range check. A value of -1 or 13 is
    ''' kept and returned unchanged.
    ''' </summary>
    Private m_Global_BillIndex As Integer
    Private m_Global_MonthIndex As Integer
    ''' <summary>
    ''' Explicitly initialised to 0, which for a Double is 0.0. This gives the same starting value
    ''' the fields above get by default.
    ''' </summary>
    Private m_Global_MaxPermisibleSalary As Double = 0
    Private m_Global_Residentstatus_N As Double = 0
    ''' <summary>
    ''' Unlike the other strings, this field has no initialiser, so it reads as Nothing until set,
    ''' not as "".
    ''' </summary>
    Private m_Global_AckCapacity_C As String
    ''' <summary>
    ''' Backs Glb_Close_Flag. The property and field swap the "Glb" and "Global" prefixes, so a
    ''' search by one name will not find the other.
    ''' </summary>
    Private Global_Close_Flag As Boolean = False


    ''' <summary>
    ''' Reads and writes Global_Close_Flag directly. Setting it closes nothing itself; it only
    ''' records the value for callers that read it.
    ''' </summary>
    Public Property Glb_Close_Flag() As Boolean
        Get
            Return Global_Close_Flag
        End Get
        Set(ByVal value As Boolean)
            Global_Close_Flag = value
        End Set
    End Property


    Public Property Global_Residentstatus_N() As Double
        Get
            Return m_Global_Residentstatus_N
        End Get
        Set(ByVal value As Double)
            m_Global_Residentstatus_N = value
        End Set
    End Property

    Public Property Global_AckCapacity_C() As String
        Get
            ' Returns Nothing until a value is set. Calling a String member such as Length on the
            ' result before then throws NullReferenceException, while comparing it with "" using =
            ' in Visual Basic gives True.
            Return m_Global_AckCapacity_C
        End Get
        Set(ByVal value As String)
            m_Global_AckCapacity_C = value
        End Set
    End Property


    Public Property Global_MaxPermisibleSalary() As Double
        Get
            Return m_Global_MaxPermisibleSalary
        End Get
        Set(ByVal value As Double)
            m_Global_MaxPermisibleSalary = value
        End Set
    End Property


    ''' <summary>
    ''' The username and password properties are independent. Setting one does not clear or change
    ''' the other.
    ''' </summary>
    Public Property Global_IndividualEfillingUsername() As String
        Get
            Return m_Global_IndividualEfillingUsername
        End Get
        Set(ByVal value As String)
            m_Global_IndividualEfillingUsername = value
        End Set
    End Property

    Public Property Global_IndividualEfillingPassword() As String
        Get
            Return m_Global_IndividualEfillingPassword
        End Get
        Set(ByVal value As String)
            m_Global_IndividualEfillingPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Only records the flag. Any upload in progress must read this property itself for the value
    ''' to have any effect.
    ''' </summary>
    Public Property Global_CancelUploading() As Boolean
        Get
            Return m_Global_CancelUploading
        End Get
        Set(ByVal value As Boolean)
            m_Global_CancelUploading = value
        End Set
    End Property

    ''' <summary>
    ''' The property name differs from its field, Glb_theme_name. The Integer is passed through
    ''' unchanged in both directions.
    ''' </summary>
    Public Property glb_pub_THEME_NAME_int() As Integer
        Get
            Return Glb_theme_name
        End Get

        Set(ByVal value As Integer)
            Glb_theme_name = value
        End Set
    End Property

    Public Property glb_Comp_TextCase() As String
        Get
            Return m_Glb_Comp_TextCase
        End Get

        Set(ByVal value As String)
            m_Glb_Comp_TextCase = value
        End Set
    End Property

    ''' <summary>
    ''' Returns MDLWidth_Ratio as stored, including the starting 0.0 if no set has happened.
    ''' </summary>
    Public Property MDLWidthRatio() As Double
        Get
            Return MDLWidth_Ratio

        End Get
        Set(ByVal value As Double)
            MDLWidth_Ratio = value
        End Set
    End Property

    Public Property GLB_HEIGHT_RATIO() As Double
        Get
            Return Global_HEIGHT_RATIO
        End Get
        Set(ByVal value As Double)
            Global_HEIGHT_RATIO = value
        End Set
    End Property
    ''' <summary>
    ''' Paired with GLB_HEIGHT_RATIO but not linked to it. Setting width to 1.25 leaves height at
    ''' whatever it was, for example still 0.0.
    ''' </summary>
    Public Property GLB_WIDTH_RATIO() As Double
        Get
            Return Global_WIDTH_RATIO
        End Get
        Set(ByVal value As Double)
            Global_WIDTH_RATIO = value
        End Set
    End Property
    Public Property Glb_Ded80C() As Double
        Get
            Return m_Glb_Ded80C
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded80C = value
        End Set
    End Property
    Public Property Glb_Ded10B() As Double
        Get
            Return m_Glb_Ded10B
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded10B = value
        End Set
    End Property

    Public Property Glb_Ded10BA() As Double
        Get
            Return m_Glb_Ded10BA
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded10BA = value
        End Set
    End Property


    Public Property Glb_Ded10AA() As Double
        Get
            Return m_Glb_Ded10AA
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded10AA = value
        End Set
    End Property
    Public Property Glb_Ded10A() As Double
        Get
            Return m_Glb_Ded10A
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded10A = value
        End Set
    End Property
    Public Property Glb_Ded80IC() As Double
        Get
            Return m_Glb_Ded80IC
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded80IC = value
        End Set
    End Property
    Public Property Glb_Ded80IB() As Double
        Get
            Return m_Glb_Ded80IB
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded80IB = value
        End Set
    End Property
    Public Property Glb_Ded80IA() As Double
        Get
            Return m_Glb_Ded80IA
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded80IA = value
        End Set
    End Property
    Public Property Glb_Ded80G() As Double
        Get
            Return m_Glb_Ded80G
        End Get
        Set(ByVal value As Double)
            m_Glb_Ded80G = value
        End Set
    End Property
    ''' <summary>
    ''' The property is named AssessmentDate, but its backing field is named AssessmentFlag. The
    ''' value is a DateTime kept whole, time of day included.
    ''' </summary>
    Public Property AssessmentDate() As DateTime
        Get
            Return AssessmentFlag
        End Get
        Set(ByVal value As DateTime)
            AssessmentFlag = value
        End Set
    End Property
    ''' <summary>
    ''' Passes the Double through unchanged. Nothing here recomputes it from the Glb_Ded properties.
    ''' </summary>
    Public Property Schedule80G_Grandtotal_Income() As Double
        Get
            Return Schedule80G_GrandtotalIncome
        End Get
        Set(ByVal value As Double)
            Schedule80G_GrandtotalIncome = value
        End Set
    End Property
    Public Property Stop234C() As Boolean
        Get
            Return Stop_234C
        End Get
        Set(ByVal value As Boolean)
            Stop_234C = value
        End Set
    End Property

    Public Property Stop234B() As Boolean
        Get
            Return Stop_234B
        End Get
        Set(ByVal value As Boolean)
            Stop_234B = value
        End Set
    End Property

    Public Property Stop234A() As Boolean
        Get
            Return Stop_234A
        End Get
        Set(ByVal value As Boolean)
            Stop_234A = value
        End Set
    End Property

    Public Property IsStopRounding() As Boolean
        Get
            Return IsStop_Rounding
        End Get
        Set(ByVal value As Boolean)
            IsStop_Rounding = value
        End Set
    End Property

    ''' <summary>
    ''' Setting False here changes only this flag. IsStopCalculation keeps its own value.
    ''' </summary>
    Public Property IsCalculationLasttime() As Boolean
        Get
            Return IsCalculation_Lasttime
        End Get
        Set(ByVal value As Boolean)
            IsCalculation_Lasttime = value
        End Set
    End Property

    Public Property IsStopCalculation() As Boolean
        Get
            Return IsStop_Calculation
        End Get
        Set(ByVal value As Boolean)
            IsStop_Calculation = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored Boolean. Changing it has no effect on the calculation or rounding flags.
    ''' </summary>
    Public Property Global_ReturnFiled() As Boolean
        Get
            Return m_Global_ReturnFiled
        End Get
        Set(ByVal value As Boolean)
            m_Global_ReturnFiled = value
        End Set
    End Property

    Public Property Global_ChangedHeadID() As Integer
        Get
            Return m_Global_ChangedHeadID
        End Get
        Set(ByVal value As Integer)
            m_Global_ChangedHeadID = value
        End Set
    End Property


    ''' <summary>
    ''' A separate string from Global_CompanyType and Global_Company_Type. Each of the three must be
    ''' set on its own.
    ''' </summary>
    Public Property Global_FBT_CompanyType() As String
        Get
            Return m_Global_FBT_CompanyType
        End Get
        Set(ByVal value As String)
            m_Global_FBT_CompanyType = value
        End Set
    End Property

    Public Property Global_CompanyType() As String
        Get
            Return m_Global_CompanyType
        End Get
        Set(ByVal value As String)
            m_Global_CompanyType = value
        End Set
    End Property
    Public Property Global_CompanyName() As String
        Get
            Return m_Global_CompanyName
        End Get
        Set(ByVal value As String)
            m_Global_CompanyName = value
        End Set
    End Property
    Public Property Global_OraganisationAddress() As String
        Get
            Return m_Global_OraganisationAddress
        End Get
        Set(ByVal value As String)
            m_Global_OraganisationAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Global_CompanyName and Global_OraganisationAddress.
    ''' </summary>
    Public Property Global_OraganisationName() As String
        Get
            Return m_Global_OraganisationName
        End Get
        Set(ByVal value As String)
            m_Global_OraganisationName = value
        End Set
    End Property

    ''' <summary>
    ''' CompanyOrIndividual, its Type and its Temp are three separate integers that all start at 0;
    ''' none is derived from another.
    ''' </summary>
    Public Property Global_CompanyOrIndividualType() As Integer
        Get
            Return m_Global_CompanyOrIndividualType
        End Get
        Set(ByVal value As Integer)
            m_Global_CompanyOrIndividualType = value
        End Set
    End Property

    Public Property Global_CompanyOrIndividual() As Integer
        Get
            Return m_Global_CompanyOrIndividual
        End Get
        Set(ByVal value As Integer)
            m_Global_CompanyOrIndividual = value
        End Set
    End Property

    Public Property Global_CompanyOrIndividualTemp() As Integer
        Get
            Return m_Global_CompanyOrIndividualTemp
        End Get
        Set(ByVal value As Integer)
            m_Global_CompanyOrIndividualTemp = value
        End Set
    End Property


    ''' <summary>
    ''' Stored and returned unchanged. 0 is both the starting value and a value a caller can set.
    ''' </summary>
    Public Property Global_OrganisationID() As Integer
        Get
            Return m_Global_OrganisationID
        End Get
        Set(ByVal value As Integer)
            m_Global_OrganisationID = value
        End Set
    End Property

    Public Property Global_Form_Type() As String
        Get
            Return m_Global_Form_Type
        End Get
        Set(ByVal value As String)
            m_Global_Form_Type = value
        End Set
    End Property

    Public Property Global_Assessee_Type() As String
        Get
            Return m_Global_Assessee_Type
        End Get
        Set(ByVal value As String)
            m_Global_Assessee_Type = value
        End Set
    End Property

    Public Property Global_Assessee_Info() As String
        Get
            Return m_Global_Assessee_Info
        End Get
        Set(ByVal value As String)
            m_Global_Assessee_Info = value
        End Set
    End Property

    ''' <summary>
    ''' Reports only what a caller last set. It does not reflect whether a database is actually
    ''' reachable.
    ''' </summary>
    Public Property Global_IsDatabase_Connected() As Boolean
        Get
            Return m_Global_IsDatabase_Connected
        End Get
        Set(ByVal value As Boolean)
            m_Global_IsDatabase_Connected = value
        End Set
    End Property
    Public Property Global_Company_Type() As String
        Get
            Return m_Global_Company_Type
        End Get
        Set(ByVal value As String)
            m_Global_Company_Type = value
        End Set
    End Property

    Public Property Global_CompanyID() As Integer
        Get
            Return m_Global_CompanyID
        End Get
        Set(ByVal value As Integer)
            m_Global_CompanyID = value
        End Set
    End Property

    ''' <summary>
    ''' The year is held as a Double and defaults to 0.0.
    ''' </summary>
    Public Property Global_FYear() As Double
        Get
            Return m_Global_FYear
        End Get
        Set(ByVal value As Double)
            m_Global_FYear = value
        End Set
    End Property

    ''' <summary>
    ''' Property name and field name differ. The value is returned exactly as set, "" before any
    ''' set.
    ''' </summary>
    Public Property Global_PrintForm() As String
        Get
            Return Global_Print_Form
        End Get
        Set(ByVal value As String)
            Global_Print_Form = value
        End Set
    End Property
    ''' <summary>
    ''' The Decimal is stored as a Double and turned back with CDec on read, so digits beyond Double
    ''' precision do not survive the round trip.
    ''' </summary>
    Public Property Global_RateOfServicetax() As Decimal
        Get
            ' CDec on a Double rounds to at most 15 significant digits. Setting 12.36 reads back
            ' as 12.36, while 0.1234567890123456789 reads back as 0.123456789012346. The stored
            ' value came from a Decimal, so converting it back cannot exceed Decimal range.
            Return CDec(m_Global_RateOfServicetax)
        End Get
        Set(ByVal value As Decimal)
            ' Visual Basic converts Decimal to Double as a widening conversion, so this assignment
            ' needs no explicit cast.
            m_Global_RateOfServicetax = value
        End Set
    End Property

    ''' <summary>
    ''' Typed as Integer, not Boolean. Any integer, not just 0 or 1, is stored and returned as
    ''' given.
    ''' </summary>
    Public Property Global_IsApplicableServicetax() As Integer
        Get
            Return m_Global_IsApplicableServicetax
        End Get
        Set(ByVal value As Integer)
            m_Global_IsApplicableServicetax = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given. Nothing here advances it or keeps it in step with Global_MonthIndex.
    ''' </summary>
    Public Property Global_BillIndex() As Integer
        Get
            Return m_Global_BillIndex
        End Get
        Set(ByVal value As Integer)
            m_Global_BillIndex = value
        End Set
    End Property
    ''' <summary>
    ''' Independent of Global_BillIndex. It starts at 0 and has no bounds check.
    ''' </summary>
    Public Property Global_MonthIndex() As Integer
        Get
            Return m_Global_MonthIndex
        End Get
        Set(ByVal value As Integer)
            m_Global_MonthIndex = value
        End Set
    End Property
End Class
End Namespace
