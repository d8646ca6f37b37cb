''' <summary>
''' Holds one syslog record as plain text for XmlSerializer, which writes it as a SyslogEntry root
''' element with no namespace and one unqualified child element per public property. Each property
''' only reads or writes its private backing field, with no parsing, validation or defaults. Every
''' string therefore stays Nothing until it is set, and it is left out of the XML while it is
''' Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Public Class SyslogEntry

    Private sourceField As String

    Private hostnameField As String

    Private messageField As String

    Private facilityField As String

    Private facilitycodeField As String

    Private severityField As String

    Private severitycodeField As String

    Private timestampField As String

    ''' <summary>
    ''' This is the only field that is not a string, and it defaults to False, so it is always
    ''' written to the XML, even for an otherwise empty entry.
    ''' </summary>
    Private hasdataField As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property hasdata() As Boolean
        Get
            Return Me.hasdataField
        End Get
        Set(ByVal value As Boolean)
            Me.hasdataField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property source() As String
        Get
            Return Me.sourceField
        End Get
        Set(ByVal value As String)
            Me.sourceField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property hostname() As String
        Get
            Return Me.hostnameField
        End Get
        Set(ByVal value As String)
            Me.hostnameField = value
        End Set
    End Property

    ''' <summary>
    ''' Message holds any text, and XmlSerializer escapes markup characters such as &lt; and &amp;
    ''' when it writes the text out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property message() As String
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String)
            Me.messageField = value
        End Set
    End Property

    ''' <summary>
    ''' Facility and facilitycode are separate strings, and nothing here keeps a name consistent
    ''' with its code, so callers must set both.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property facility() As String
        Get
            Return Me.facilityField
        End Get
        Set(ByVal value As String)
            Me.facilityField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property facilitycode() As String
        Get
            Return Me.facilitycodeField
        End Get
        Set(ByVal value As String)
            Me.facilitycodeField = value
        End Set
    End Property

    ''' <summary>
    ''' As with facility, severity and severitycode are set separately, and they are not checked
    ''' against each other or against any numeric range.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property severity() As String
        Get
            Return Me.severityField
        End Get
        Set(ByVal value As String)
            Me.severityField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property severitycode() As String
        Get
            Return Me.severitycodeField
        End Get
        Set(ByVal value As String)
            Me.severitycodeField = value
        End Set
    End Property

    ''' <summary>
    ''' The timestamp is stored as text and round-trips unchanged, so its format is whatever the
    ''' producer wrote, because nothing here parses it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property timestamp() As String
        Get
            Return Me.timestampField
        End Get
        Set(ByVal value As String)
            Me.timestampField = value
        End Set
    End Property
End Class
