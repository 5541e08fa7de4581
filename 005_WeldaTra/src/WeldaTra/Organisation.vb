' Holds one organisation record of ten indexed fields and moves it between a DataRow, a
' DataBundle, XML text and lookups by name or position. Field and both Value overloads share one
' order from 0 to 9, and the same upper-case names serve as DataRow column names, bundle keys and
' XML element names. Adding a field therefore means extending each of these lists and FieldCount
' together. The auto-implemented master properties take no part in those conversions.
' OrganisationXML strips the declaration from ToXMLString so several records can sit under one
' root element.
Option Explicit On
Imports System.Data
Imports DBServiceSrv.DBService
Imports System.Xml
Imports System.Text
Imports Support
Imports WeldaTra

Namespace RemoteClass
Public Class Entity
    ''' <summary>
    ''' Serializable applies to the nested Organisation only, not to the enclosing Entity class.
    ''' </summary>
    <Serializable()>
    Public Class Organisation

        ''' <summary>
        ''' Starts every indexed field at zero or "" rather than Nothing, so a fresh instance gives
        ''' no null strings to Value, ToXML or ToDataBundle.
        ''' </summary>
        Public Sub New()
            PVT_ID = 0
            PVT_Email = ""
            PVT_Phone1 = ""
            PVT_OrgAdd = ""
            PVT_OrgName = ""
            PVT_Pass1 = ""
            PVT_UserName = ""
            PVT_IsApplicableServicetax = 0
            PVT_RateOfServicetax = 0.0
            PVT_ServiceTaxNo = ""
        End Sub
        ''' <summary>
        ''' Parameters follow the Field index order except that the flag comes before the rate, the
        ''' reverse of indices 7 and 8; positional callers must pass the Integer before the Decimal.
        ''' </summary>
        Public Sub New(ByVal PMT_ID As Integer, ByVal PMT_Email As String, ByVal PMT_Phone1 As String, ByVal PMT_OrgAdd As String, ByVal PMT_OrgName As String, ByVal PMT_Pass1 As String, ByVal PMT_UserName As String, ByVal PMT_IsApplicableServicetax As Integer, ByVal PMT_RateOfServicetax As Decimal, ByVal PMT_ServiceTaxNo As String)
            PVT_ID = PMT_ID
            PVT_Email = PMT_Email
            PVT_Phone1 = PMT_Phone1
            PVT_OrgAdd = PMT_OrgAdd
            PVT_OrgName = PMT_OrgName
            PVT_Pass1 = PMT_Pass1
            PVT_UserName = PMT_UserName
            PVT_RateOfServicetax = PMT_RateOfServicetax
            PVT_IsApplicableServicetax = PMT_IsApplicableServicetax
            PVT_ServiceTaxNo = PMT_ServiceTaxNo
        End Sub

        ''' <summary>
        ''' Backing store for the ten indexed fields; the auto-implemented properties further down
        ''' have their own storage and are not read by Value, Field, the bundle or either XML form.
        ''' </summary>
        Private PVT_ID As Integer
        Private PVT_Email As String
        Private PVT_Phone1 As String
        Private PVT_OrgAdd As String
        Private PVT_OrgName As String
        Private PVT_Pass1 As String
        Private PVT_UserName As String
        Private PVT_RateOfServicetax As Decimal
        Private PVT_IsApplicableServicetax As Int32
        Private PVT_ServiceTaxNo As String

        Public Property ID() As Integer
            Get
                Return PVT_ID
            End Get
            Set(ByVal value As Integer)
                PVT_ID = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return PVT_Email
            End Get
            Set(ByVal value As String)
                PVT_Email = value
            End Set
        End Property

        Public Property Phone1() As String
            Get
                Return PVT_Phone1
            End Get
            Set(ByVal value As String)
                PVT_Phone1 = value
            End Set
        End Property

        Public Property OrgAdd() As String
            Get
                Return PVT_OrgAdd
            End Get
            Set(ByVal value As String)
                PVT_OrgAdd = value
            End Set
        End Property

        Public Property OrgName() As String
            Get
                Return PVT_OrgName
            End Get
            Set(ByVal value As String)
                PVT_OrgName = value
            End Set
        End Property

        Public Property Pass1() As String
            Get
                Return PVT_Pass1
            End Get
            Set(ByVal value As String)
                PVT_Pass1 = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return PVT_UserName
            End Get
            Set(ByVal value As String)
                PVT_UserName = value
            End Set
        End Property

        Public Property RateOfServicetax() As Decimal
            Get
                Return PVT_RateOfServicetax
            End Get
            Set(ByVal value As Decimal)
                PVT_RateOfServicetax = value
            End Set
        End Property

        Public Property IsApplicableServicetax() As Int32
            Get
                Return PVT_IsApplicableServicetax
            End Get
            Set(ByVal value As Int32)
                PVT_IsApplicableServicetax = value
            End Set
        End Property

        Public Property ServiceTaxNo() As String
            Get
                Return PVT_ServiceTaxNo
            End Get
            Set(ByVal value As String)
                PVT_ServiceTaxNo = value
            End Set
        End Property
        ' Organisation master fields that Organization_DALC writes (tbl_Organisation).
        Public Property No As Integer
        Public Property Name As String = ""
        Public Property HasSubGroup As Integer
        Public Property SubGroupType As Integer
        Public Property Deleted_Flag As Integer
        Public Property EffectOnCustomer As Integer
        Public Property EffectOnProduct As Integer
        Public Property Status As Integer
        Public Property IsAutoGenerated As Integer
        Public Property MasterCode As String = ""

        ' The names the tax list reads for the address, e-mail and phone columns.
        Public ReadOnly Property Address() As String
            Get
                Return PVT_OrgAdd
            End Get
        End Property
        ''' <summary>
        ''' HostName returns the e-mail field and AccountName below returns the phone field; like
        ''' Address, they store nothing, so setting Email or Phone1 changes them too.
        ''' </summary>
        Public ReadOnly Property HostName() As String
            Get
                Return PVT_Email
            End Get
        End Property
        Public ReadOnly Property AccountName() As String
            Get
                Return PVT_Phone1
            End Get
        End Property

        ' Text safe inside an XML element.
        Private Shared Function CKC(ByVal v As Object) As String
            ' Escape turns <, >, &, quotes and apostrophes into entities, so a name such as "A &
            ' B" is written as "A &amp; B" and LoadXml can still parse the built text.
            Return System.Security.SecurityElement.Escape(VC(v))
        End Function

        ' DBNull and Nothing read as "".
        Private Shared Function VC(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            ' CStr formats a boxed number with the current culture, and that text is what ToXML
            ' writes for the ID, rate and flag.
            Return CStr(v)
        End Function

        Public Function Value(ByVal FieldName As String) As Object
            Dim SFN As String
            ' Upper-casing makes the match case-insensitive, so "OrgName" and "ORGNAME" both
            ' return the name; a Nothing argument throws here, and an unknown name returns ""
            ' instead of throwing.
            SFN = FieldName.ToUpper
            Select Case SFN
                Case "ID"
                    Return PVT_ID
                Case "EMAIL"
                    Return PVT_Email
                Case "PHONE1"
                    Return PVT_Phone1
                Case "ORGADD"
                    Return PVT_OrgAdd
                Case "ORGNAME"
                    Return PVT_OrgName
                Case "PASS1"
                    Return PVT_Pass1
                Case "USERNAME"
                    Return PVT_UserName
                Case "RATEOFSERVICETAX"
                    Return PVT_RateOfServicetax
                Case "ISAPPLICABLESERVICETAX"
                    Return PVT_IsApplicableServicetax
                Case "SERVICETAXNO"
                    Return PVT_ServiceTaxNo
                Case Else
                    Return ""
            End Select
        End Function

        ''' <summary>
        ''' Index i returns the same value as Value(Field(i)); index 7 is the rate and 8 the flag,
        ''' and any index outside 0 to 9 gives "".
        ''' </summary>
        Public Function Value(ByVal FieldIndex As Int32) As Object
            Select Case FieldIndex
                Case 0
                    Return PVT_ID
                Case 1
                    Return PVT_Email
                Case 2
                    Return PVT_Phone1
                Case 3
                    Return PVT_OrgAdd
                Case 4
                    Return PVT_OrgName
                Case 5
                    Return PVT_Pass1
                Case 6
                    Return PVT_UserName
                Case 7
                    Return PVT_RateOfServicetax
                Case 8
                    Return PVT_IsApplicableServicetax
                Case 9
                    Return PVT_ServiceTaxNo
                Case Else
                    Return ""
            End Select
        End Function
        ''' <summary>
        ''' Gives the upper-case name for an index, the same text used as bundle key, DataRow column
        ''' and XML element; out of range gives "".
        ''' </summary>
        Public Function Field(ByVal FieldIndex As Int32) As String
            Select Case FieldIndex
                Case 0
                    Return "ID"
                Case 1
                    Return "EMAIL"
                Case 2
                    Return "PHONE1"
                Case 3
                    Return "ORGADD"
                Case 4
                    Return "ORGNAME"
                Case 5
                    Return "PASS1"
                Case 6
                    Return "USERNAME"
                Case 7
                    Return "RATEOFSERVICETAX"
                Case 8
                    Return "ISAPPLICABLESERVICETAX"
                Case 9
                    Return "SERVICETAXNO"
                Case Else
                    Return ""
            End Select
        End Function
        ''' <summary>
        ''' Must equal the number of cases in Field and Value, so a loop from 0 to FieldCount() - 1
        ''' visits each indexed field once.
        ''' </summary>
        Public Function FieldCount() As Integer
            Try
                Return 10
            Catch ex As Exception
                Return 10
            End Try
        End Function

        ''' <summary>
        ''' setValue takes strings, so the ID, rate and flag become text here; getValue trims on the
        ''' way back, so leading or trailing spaces in text fields do not survive a round trip
        ''' through DataBundleToEntity.
        ''' </summary>
        Public Function ToDataBundle() As DataBundle
            Dim DB As DataBundle = New DataBundle
            DB.setValue("ID", PVT_ID)
            DB.setValue("EMAIL", PVT_Email)
            DB.setValue("PHONE1", PVT_Phone1)
            DB.setValue("ORGADD", PVT_OrgAdd)
            DB.setValue("ORGNAME", PVT_OrgName)
            DB.setValue("PASS1", PVT_Pass1)
            DB.setValue("USERNAME", PVT_UserName)
            DB.setValue("RATEOFSERVICETAX", PVT_RateOfServicetax)
            DB.setValue("ISAPPLICABLESERVICETAX", PVT_IsApplicableServicetax)
            DB.setValue("SERVICETAXNO", PVT_ServiceTaxNo)
            Return DB
        End Function

        ''' <summary>
        ''' Builds the same text as ToXMLString and parses it; on a parse failure the error text is
        ''' shown in a modal message box and the document is still returned.
        ''' </summary>
        Public Function ToXML() As XmlDocument
            Dim XS As New StringBuilder
            Dim XML As New XmlDocument

            ' The values are joined as plain text rather than through an XML writer, so the CKC
            ' escaping on each value is what keeps the result parseable.
            XS.Append("<?xml version=""1.0"" encoding=""utf-8"" ?>" & vbLf & "  <ORGANISATION>" & vbLf)
            XS.Append("    <ID>" & CKC((PVT_ID)) & "</ID>" & vbLf)
            XS.Append("    <EMAIL>" & CKC((PVT_Email)) & "</EMAIL>" & vbLf)
            XS.Append("    <PHONE1>" & CKC((PVT_Phone1)) & "</PHONE1>" & vbLf)
            XS.Append("    <ORGADD>" & CKC((PVT_OrgAdd)) & "</ORGADD>" & vbLf)
            XS.Append("    <ORGNAME>" & CKC((PVT_OrgName)) & "</ORGNAME>" & vbLf)
            XS.Append("    <PASS1>" & CKC((PVT_Pass1)) & "</PASS1>" & vbLf)
            XS.Append("    <USERNAME>" & CKC((PVT_UserName)) & "</USERNAME>" & vbLf)
            XS.Append("    <RATEOFSERVICETAX>" & CKC((PVT_RateOfServicetax)) & "</RATEOFSERVICETAX>" & vbLf)
            XS.Append("    <ISAPPLICABLESERVICETAX>" & CKC((PVT_IsApplicableServicetax)) & "</ISAPPLICABLESERVICETAX>" & vbLf)
            XS.Append("    <SERVICETAXNO>" & CKC((PVT_ServiceTaxNo)) & "</SERVICETAXNO>" & vbLf)
            XS.Append("  </ORGANISATION>")

            Try
                XML.LoadXml(XS.ToString)
            Catch ex As Exception
                Dim MsgReply As MsgBoxResult
                MsgReply = MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            End Try
            Return XML
        End Function

        ''' <summary>
        ''' Same layout as ToXML but returned unparsed; OrganisationXML depends on it opening with a
        ''' declaration that ends in "?&gt;".
        ''' </summary>
        Public Function ToXMLString() As String
            Dim XS As New StringBuilder
            XS.Append("<?xml version=""1.0"" encoding=""utf-8"" ?>" & vbLf & "  <ORGANISATION>" & vbLf)
            XS.Append("    <ID>" & CKC((PVT_ID)) & "</ID>" & vbLf)
            XS.Append("    <EMAIL>" & CKC((PVT_Email)) & "</EMAIL>" & vbLf)
            XS.Append("    <PHONE1>" & CKC((PVT_Phone1)) & "</PHONE1>" & vbLf)
            XS.Append("    <ORGADD>" & CKC((PVT_OrgAdd)) & "</ORGADD>" & vbLf)
            XS.Append("    <ORGNAME>" & CKC((PVT_OrgName)) & "</ORGNAME>" & vbLf)
            XS.Append("    <PASS1>" & CKC((PVT_Pass1)) & "</PASS1>" & vbLf)
            XS.Append("    <USERNAME>" & CKC((PVT_UserName)) & "</USERNAME>" & vbLf)
            XS.Append("    <RATEOFSERVICETAX>" & CKC((PVT_RateOfServicetax)) & "</RATEOFSERVICETAX>" & vbLf)
            XS.Append("    <ISAPPLICABLESERVICETAX>" & CKC((PVT_IsApplicableServicetax)) & "</ISAPPLICABLESERVICETAX>" & vbLf)
            XS.Append("    <SERVICETAXNO>" & CKC((PVT_ServiceTaxNo)) & "</SERVICETAXNO>" & vbLf)
            XS.Append("  </ORGANISATION>")
            Return XS.ToString
        End Function

        ''' <summary>
        ''' Each column is read in its own Try, so a missing column or a value that fails to convert
        ''' leaves only that field unchanged while the rest are still copied.
        ''' </summary>
        Public Sub DataSetToEntity(ByVal dr As DataRow)
            Try
                ' Val reads leading numeric text and gives 0 for non-numeric text: "42abc" gives
                ' 42, "" gives 0, and "42.7" becomes 43 when rounded to Integer; a value beyond
                ' Integer range throws and keeps the old ID.
                PVT_ID = Val(VC(dr("ID")))
            Catch ex As Exception
            End Try

            Try
                PVT_Email = VC(dr("EMAIL"))
            Catch ex As Exception
            End Try

            Try
                PVT_Phone1 = VC(dr("PHONE1"))
            Catch ex As Exception
            End Try

            Try
                PVT_OrgAdd = VC(dr("ORGADD"))
            Catch ex As Exception
            End Try

            Try
                PVT_OrgName = VC(dr("ORGNAME"))
            Catch ex As Exception
            End Try

            Try
                PVT_Pass1 = VC(dr("PASS1"))
            Catch ex As Exception
            End Try

            Try
                PVT_UserName = VC(dr("USERNAME"))
            Catch ex As Exception
            End Try

            Try
                ' DBNull becomes "" through VC, and converting "" to Decimal throws, so a null
                ' rate keeps the previous value, 0 on a fresh instance.
                PVT_RateOfServicetax = CType(VC(dr("RATEOFSERVICETAX")), Decimal)
            Catch ex As Exception
            End Try

            Try
                ' Text such as "1" converts, but a null or non-numeric flag throws and the old
                ' flag is kept.
                PVT_IsApplicableServicetax = CType(VC(dr("ISAPPLICABLESERVICETAX")), Int32)
            Catch ex As Exception
            End Try

            Try
                PVT_ServiceTaxNo = VC(dr("SERVICETAXNO"))
            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' There is no per-field Try here: a missing key yields "" from getValue, and converting ""
        ''' to Int32 or Decimal throws, ending the method with the earlier fields already
        ''' overwritten; a missing RATEOFSERVICETAX, for example, stops it after seven assignments.
        ''' </summary>
        Public Sub DataBundleToEntity(ByVal db As DataBundle)
            PVT_ID = CType(db.getValue("ID"), Int32)
            PVT_Email = CType(db.getValue("EMAIL"), String)
            PVT_Phone1 = CType(db.getValue("PHONE1"), String)
            PVT_OrgAdd = CType(db.getValue("ORGADD"), String)
            PVT_OrgName = CType(db.getValue("ORGNAME"), String)
            PVT_Pass1 = CType(db.getValue("PASS1"), String)
            PVT_UserName = CType(db.getValue("USERNAME"), String)
            PVT_RateOfServicetax = CType(db.getValue("RATEOFSERVICETAX"), Decimal)
            PVT_IsApplicableServicetax = CType(db.getValue("ISAPPLICABLESERVICETAX"), Int32)
            PVT_ServiceTaxNo = CType(db.getValue("SERVICETAXNO"), String)
        End Sub
    End Class

    ' One record for a <root> list: ToXMLString without its XML declaration.
    Public Shared Function OrganisationXML(ByVal org As Organisation) As String
        Dim XS As String = org.ToXMLString()
        ' IndexOf finds the end of the declaration and + 2 skips the two characters of "?>", so
        ' the result begins with the line feed before <ORGANISATION>; a Nothing org throws at the
        ' call above.
        Return XS.Substring(XS.IndexOf("?>") + 2)
    End Function
End Class
End Namespace
