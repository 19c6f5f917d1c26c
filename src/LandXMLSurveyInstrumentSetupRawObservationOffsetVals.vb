' Holds the left/right and in/out offsets of a raw observation as two XML attributes. The element
' name comes from the member that holds this anonymous type, not from the class name. The values
' stay unparsed strings, so sign conventions and units are not checked here.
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
Public Class LandXMLSurveyInstrumentSetupRawObservationOffsetVals

    Private offsetLeftRightField As String

    Private offsetInOutField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property offsetLeftRight() As String
        Get
            ' Attribute names match the property names exactly, so renaming either property
            ' changes the XML this class reads and writes.
            Return Me.offsetLeftRightField
        End Get
        Set(ByVal value As String)
            Me.offsetLeftRightField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property offsetInOut() As String
        Get
            Return Me.offsetInOutField
        End Get
        Set(ByVal value As String)
            Me.offsetInOutField = value
        End Set
    End Property
End Class
