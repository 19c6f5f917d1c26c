' Models one test observation of a control check as an XML-serializable record. Every value,
' including the angles, rod readings and time stamp, is kept as unparsed text, so numeric format,
' units and ranges are left to whatever reads these properties. TargetPoint is mapped to a child
' element, while the other ten properties become attributes of the observation element. The
' accessors only store and return their backing fields.
Option Explicit On
Option Strict On

#Region " Imports "
Imports Microsoft.VisualBasic
Imports System
Imports System.Xml
Imports System.Xml.Serialization
#End Region

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class LandXMLSurveyControlChecksTestObservation

    ''' <summary>
    ''' TargetPoint carries no XmlAttribute mapping, so unlike the other fields it is read and
    ''' written as a TargetPoint child element.
    ''' </summary>
    Private targetPointField As String

    Private unusedField As String

    Private statusField As String

    ''' <summary>
    ''' The time stamp is never parsed as a date, so any text, valid or not, passes through a read
    ''' and write unchanged.
    ''' </summary>
    Private timeStampField As String

    Private directFaceField As String

    ''' <summary>
    ''' horizAngle and zenithAngle keep the angle text exactly as it appears in the document, with
    ''' no conversion to a number or a unit.
    ''' </summary>
    Private horizAngleField As String

    Private zenithAngleField As String

    ''' <summary>
    ''' The four rod readings are independent strings, and nothing here links setup 1 to setup 2 or
    ''' rod A to rod B, so one reading can be set while its partner is Nothing.
    ''' </summary>
    Private setup1RodAField As String

    Private setup1RodBField As String

    Private setup2RodAField As String

    Private setup2RodBField As String

    '''<remarks/>
    Public Property TargetPoint() As String
        Get
            Return Me.targetPointField
        End Get
        Set(ByVal value As String)
            ' XML attribute names are taken from the property names exactly as written, including
            ' case, so renaming a property changes the XML this class reads and writes.
            Me.targetPointField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property unused() As String
        Get
            Return Me.unusedField
        End Get
        Set(ByVal value As String)
            Me.unusedField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set(ByVal value As String)
            ' When the value is Nothing, XmlSerializer leaves the attribute out of the output;
            ' when an input element has no such attribute, the field stays Nothing.
            Me.statusField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property timeStamp() As String
        Get
            Return Me.timeStampField
        End Get
        Set(ByVal value As String)
            Me.timeStampField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property directFace() As String
        Get
            Return Me.directFaceField
        End Get
        Set(ByVal value As String)
            Me.directFaceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property horizAngle() As String
        Get
            Return Me.horizAngleField
        End Get
        Set(ByVal value As String)
            Me.horizAngleField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property zenithAngle() As String
        Get
            Return Me.zenithAngleField
        End Get
        Set(ByVal value As String)
            Me.zenithAngleField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property setup1RodA() As String
        Get
            Return Me.setup1RodAField
        End Get
        Set(ByVal value As String)
            Me.setup1RodAField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property setup1RodB() As String
        Get
            Return Me.setup1RodBField
        End Get
        Set(ByVal value As String)
            Me.setup1RodBField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property setup2RodA() As String
        Get
            Return Me.setup2RodAField
        End Get
        Set(ByVal value As String)
            Me.setup2RodAField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property setup2RodB() As String
        Get
            ' Like every attribute here, setup2RodB is written only when it is set.
            Return Me.setup2RodBField
        End Get
        Set(ByVal value As String)
            Me.setup2RodBField = value
        End Set
    End Property
End Class
