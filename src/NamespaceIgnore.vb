Option Explicit On
Option Strict On

#Region " Imports "
Imports Microsoft.VisualBasic
Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
#End Region

#Region " NewDataSet Class "
''' <summary>
''' With no name given, the root element must be called NewDataSet. Its namespace does not matter
''' when read through NamespaceIgnore.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlRootAttribute(IsNullable:=False), _
System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class NewDataSet
    
    Private itemsField() As LandXML
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("LandXML")> _
    Public Property Items() As LandXML()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As LandXML())
            Me.itemsField = value
        End Set
    End Property
End Class
#End Region

#Region " NamespaceIgnore Class "
''' <summary>
''' This class is used to ignore namespace when deserializing the xml document.
''' </summary> 
Public Class NamespaceIgnore
    Inherits XmlTextReader

    Public Sub New(ByVal reader As TextReader)
        MyBase.New(reader)
    End Sub

    Public Sub New(ByVal stream As Stream)
        MyBase.New(stream)
    End Sub


    ''' <summary>
    ''' Every element and attribute reports an empty namespace, so prefixed or namespaced nodes
    ''' match the unqualified mappings by local name alone.
    ''' </summary>
    Public Overrides ReadOnly Property NamespaceURI() As String
        Get
            Return "" ' so that the root element is always matched (as long as the name is the same)
        End Get
    End Property
End Class
#End Region
