' Holds one survey control-check block for XmlSerializer: a FieldNote text child element plus any
' number of TestObservation records. Both members are plain backing fields with pass-through
' accessors, so nothing is checked or defaulted here.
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
Public Class LandXMLSurveyControlChecks

    ''' <summary>
    ''' With no XML attribute mapping this is read and written as a FieldNote child element; a value
    ''' of Nothing leaves the element out of the output.
    ''' </summary>
    Private fieldNoteField As String

    Private testObservationField() As LandXMLSurveyControlChecksTestObservation

    '''<remarks/>
    Public Property FieldNote() As String
        Get
            Return Me.fieldNoteField
        End Get
        Set(ByVal value As String)
            Me.fieldNoteField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("TestObservation")> _
    Public Property TestObservation() As LandXMLSurveyControlChecksTestObservation()
        Get
            ' Returns the stored array reference itself, so changing its items changes this
            ' object; on output each item becomes a TestObservation sibling element with no
            ' wrapper element around them.
            Return Me.testObservationField
        End Get
        Set(ByVal value As LandXMLSurveyControlChecksTestObservation())
            Me.testObservationField = value
        End Set
    End Property
End Class
