' Defines the object tree that XmlSerializer maps to and from pipe-network XML. A top-level
' container holds PipeNetwork entries. Each entry has a Feature, Structs groups of Struct items
' that carry Invert entries, and Pipes groups of Pipe items that carry a CircPipe. Properties
' marked XmlAttribute become attributes of their element, and array properties marked XmlElement
' become repeated child elements written directly under the parent with no wrapper. Each array
' property here has an Add method that grows the array by one and stores the item at the end, so
' appending works even before the array exists. Every serialized value is a string, and several
' fields start with initial values that are written out unless replaced.
Option Strict Off
Option Explicit On

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworks

    ''' <summary>
    ''' DebuggerStepThrough on every class here makes the debugger step over these accessors instead
    ''' of stopping inside them.
    ''' </summary>
    Private nameField As String
    Private descField As String
    ''' <summary>
    ''' Starts as Nothing until AddPipeNetwork or an assignment fills it. Count treats Nothing as
    ''' zero items, and the serializer writes no PipeNetwork elements for it.
    ''' </summary>
    Private pipeNetworkField() As LandXMLPipeNetworksPipeNetwork
    ''' <summary>
    ''' These three fields back XmlIgnore properties, so they never reach the XML. After
    ''' deserialization they hold these initial values, because the serializer builds the object
    ''' through its default constructor.
    ''' </summary>
    Private lockedField As Boolean = False
    Private sourceField As Boolean = False
    Private groupTypeField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("PipeNetwork")> _
    Public Property PipeNetwork() As LandXMLPipeNetworksPipeNetwork()
        Get
            ' Returns the stored array itself, so changing one of its slots changes this object.
            ' Appending must still go through AddPipeNetwork.
            Return Me.pipeNetworkField
        End Get
        Set(ByVal value() As LandXMLPipeNetworksPipeNetwork)
            ' Keeps the caller's array by reference; later Add calls replace it with a new, larger
            ' array.
            Me.pipeNetworkField = value
        End Set
    End Property

    ''' <summary>
    ''' Gives the number of items in an array, or 0 for Nothing. obj is typed Object, so obj.Length
    ''' is bound late at run time, which compiles only because Option Strict is Off at the top of
    ''' the file.
    ''' </summary>
    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function

    ''' <summary>
    ''' Appends value and returns it. No return type is declared, so the result is typed Object. For
    ''' example, with 2 networks Count is 2, ReDim Preserve ar(2) gives indexes 0 to 2, and value
    ''' lands at index 2. Starting from Nothing, ReDim Preserve ar(0) makes a one-slot array.
    ''' </summary>
    Public Function AddPipeNetwork(ByVal value As LandXMLPipeNetworksPipeNetwork)
        Dim ar As LandXMLPipeNetworksPipeNetwork() = PipeNetwork
        ' ReDim Preserve allocates a new array one slot longer and copies the old items into it.
        ' An array reference taken from PipeNetwork before this call will not see the new item.
        ReDim Preserve ar(Count(PipeNetwork))
        ' Stored back before indexing, because the write and the return below go through the
        ' property and must reach the grown array.
        PipeNetwork = ar
        ' Count now includes the new slot, so Count - 1 is its index.
        PipeNetwork(Count(PipeNetwork) - 1) = value
        Return PipeNetwork(Count(PipeNetwork) - 1)
    End Function

    ''' <summary>
    ''' XmlIgnore keeps this flag out of both writing and reading; it lives only on the in-memory
    ''' object.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property isLocked() As Boolean
        Get
            Return Me.lockedField
        End Get
        Set(ByVal value As Boolean)
            Me.lockedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property isSource() As Boolean
        Get
            Return Me.sourceField
        End Get
        Set(ByVal value As Boolean)
            Me.sourceField = value
        End Set
    End Property

    ''' <summary>
    ''' GroupType is ignored by the serializer too, so any group label set here is lost on a save
    ''' and reload.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property GroupType() As String
        Get
            Return groupTypeField
        End Get
        Set(ByVal value As String)
            groupTypeField = value
        End Set
    End Property

End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetwork

    Private nameField As String
    ''' <summary>
    ''' No DefaultValue attribute is present, so a network whose type is never set is still written
    ''' with pipeNetType "other".
    ''' </summary>
    Private pipeNetTypeField As String = "other"
    Private descField As String
    ''' <summary>
    ''' Created with the network, so callers can set Feature.code without a null check. An empty
    ''' Feature element is written even when code is Nothing. Assigning Nothing to Feature removes
    ''' the element from the output.
    ''' </summary>
    Private featureField As New LandXMLPipeNetworksPipeNetworkFeature
    Private structsField() As LandXMLPipeNetworksPipeNetworkStructs
    Private pipesField() As LandXMLPipeNetworksPipeNetworkPipes

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property pipeNetType() As String
        Get
            Return Me.pipeNetTypeField
        End Get
        Set(ByVal value As String)
            Me.pipeNetTypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Feature")> _
    Public Property Feature() As LandXMLPipeNetworksPipeNetworkFeature
        Get
            Return Me.featureField
        End Get
        Set(ByVal value As LandXMLPipeNetworksPipeNetworkFeature)
            Me.featureField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Structs")> _
    Public Property Structs() As LandXMLPipeNetworksPipeNetworkStructs()
        Get
            Return Me.structsField
        End Get
        Set(ByVal value As LandXMLPipeNetworksPipeNetworkStructs())
            Me.structsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Pipes")> _
    Public Property Pipes() As LandXMLPipeNetworksPipeNetworkPipes()
        Get
            Return Me.pipesField
        End Get
        Set(ByVal value As LandXMLPipeNetworksPipeNetworkPipes())
            Me.pipesField = value
        End Set
    End Property

    ''' <summary>
    ''' Same late-bound count as in LandXMLPipeNetworks; each class keeps its own private copy.
    ''' </summary>
    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function

    ''' <summary>
    ''' Uses the grow-by-one pattern described at AddPipeNetwork. Each call adds a separate Structs
    ''' element rather than putting an item into an existing group; use AddStruct on a group for
    ''' that. The result is typed Object.
    ''' </summary>
    Public Function AddStructs(ByVal value As LandXMLPipeNetworksPipeNetworkStructs)
        Dim ar As LandXMLPipeNetworksPipeNetworkStructs() = Structs
        ReDim Preserve ar(Count(Structs))
        Structs = ar
        Structs(Count(Structs) - 1) = value
        Return Structs(Count(Structs) - 1)
    End Function

    ''' <summary>
    ''' Works like AddStructs, but for Pipes groups: each call writes one more Pipes element.
    ''' </summary>
    Public Function AddPipes(ByVal value As LandXMLPipeNetworksPipeNetworkPipes)
        Dim ar As LandXMLPipeNetworksPipeNetworkPipes() = Pipes
        ReDim Preserve ar(Count(Pipes))
        Pipes = ar
        Pipes(Count(Pipes) - 1) = value
        Return Pipes(Count(Pipes) - 1)
    End Function

End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetworkFeature

    ''' <summary>
    ''' Nothing until set, and the serializer omits an attribute whose string is Nothing, so the
    ''' Feature element then appears with no code attribute.
    ''' </summary>
    Private codeField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property code() As String
        Get
            Return Me.codeField
        End Get
        Set(ByVal value As String)
            Me.codeField = value
        End Set
    End Property

End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetworkStructs

    ''' <summary>
    ''' Items are written as repeated Struct elements inside this group's Structs element; a Nothing
    ''' array leaves that element empty.
    ''' </summary>
    Private structField() As LandXMLPipeNetworksPipeNetworkStructsStruct

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Struct")> _
    Public Property [Struct]() As LandXMLPipeNetworksPipeNetworkStructsStruct()
        Get
            Return Me.structField
        End Get
        Set(ByVal value() As LandXMLPipeNetworksPipeNetworkStructsStruct)
            Me.structField = value
        End Set
    End Property

    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function

    ''' <summary>
    ''' Appends one Struct to this group and returns it typed as Object; the first call on an empty
    ''' group creates a one-slot array.
    ''' </summary>
    Public Function AddStruct(ByVal value As LandXMLPipeNetworksPipeNetworkStructsStruct)
        Dim ar As LandXMLPipeNetworksPipeNetworkStructsStruct() = [Struct]
        ReDim Preserve ar(Count([Struct]))
        [Struct] = ar
        [Struct](Count([Struct]) - 1) = value
        Return [Struct](Count([Struct]) - 1)
    End Function

End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetworkStructsStruct

    Private nameField As String
    ''' <summary>
    ''' Every new structure carries this desc text into the output until the caller sets another
    ''' value.
    ''' </summary>
    Private descField As String = "Null Structure"
    ''' <summary>
    ''' Center and Connection are written as child elements holding text, not as attributes. Center
    ''' gets this from the serializer's default for public properties, and Connection from an
    ''' XmlElement attribute with no name, so both keep their property names.
    ''' </summary>
    Private centerField As String
    Private connectionField As String
    Private invertField() As LandXMLPipeNetworksPipeNetworkStructsStructInvert

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Center() As String
        Get
            Return Me.centerField
        End Get
        Set(ByVal value As String)
            Me.centerField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute()> _
    Public Property Connection() As String
        Get
            Return Me.connectionField
        End Get
        Set(ByVal value As String)
            Me.connectionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Invert")> _
    Public Property Invert() As LandXMLPipeNetworksPipeNetworkStructsStructInvert()
        Get
            Return Me.invertField
        End Get
        Set(ByVal value() As LandXMLPipeNetworksPipeNetworkStructsStructInvert)
            Me.invertField = value
        End Set
    End Property

    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function

    ''' <summary>
    ''' Appends an Invert entry with the same grow-by-one steps; a structure can hold any number of
    ''' them.
    ''' </summary>
    Public Function AddInvert(ByVal value As LandXMLPipeNetworksPipeNetworkStructsStructInvert)
        Dim ar As LandXMLPipeNetworksPipeNetworkStructsStructInvert() = Invert
        ReDim Preserve ar(Count(Invert))
        Invert = ar
        Invert(Count(Invert) - 1) = value
        Return Invert(Count(Invert) - 1)
    End Function

End Class

'''<remarks/>
<System.Serializable(), _
System.Xml.Serialization.XmlTypeAttribute("Invert", AnonymousType:=True), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetworkStructsStructInvert

    ''' <summary>
    ''' XmlType gives this type the name Invert. elev is kept as text, so it is never parsed,
    ''' rounded or checked here.
    ''' </summary>
    Private elevField As String
    ''' <summary>
    ''' A new Invert is written with flowDir="both" until the caller changes it.
    ''' </summary>
    Private flowDirField As String = "both"
    Private refPipeField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property elev() As String
        Get
            Return Me.elevField
        End Get
        Set(ByVal value As String)
            Me.elevField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property flowDir() As String
        Get
            Return Me.flowDirField
        End Get
        Set(ByVal value As String)
            Me.flowDirField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property refPipe() As String
        Get
            Return Me.refPipeField
        End Get
        Set(ByVal value As String)
            Me.refPipeField = value
        End Set
    End Property

End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetworkPipes

    ''' <summary>
    ''' Pipe items are written as repeated Pipe elements inside this group's Pipes element.
    ''' </summary>
    Private pipeField() As LandXMLPipeNetworksPipeNetworkPipesPipe

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Pipe")> _
    Public Property Pipe() As LandXMLPipeNetworksPipeNetworkPipesPipe()
        Get
            Return Me.pipeField
        End Get
        Set(ByVal value() As LandXMLPipeNetworksPipeNetworkPipesPipe)
            Me.pipeField = value
        End Set
    End Property

    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function

    ''' <summary>
    ''' Appends one Pipe to this group and returns it typed as Object, growing the array by one slot
    ''' per call.
    ''' </summary>
    Public Function AddPipe(ByVal value As LandXMLPipeNetworksPipeNetworkPipesPipe)
        Dim ar As LandXMLPipeNetworksPipeNetworkPipesPipe() = Pipe
        ReDim Preserve ar(Count(Pipe))
        Pipe = ar
        Pipe(Count(Pipe) - 1) = value
        Return Pipe(Count(Pipe) - 1)
    End Function

End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetworkPipesPipe

    Private nameField As String
    Private descField As String
    ''' <summary>
    ''' refEnd and refStart are plain strings; this class does not check them against any Struct
    ''' name.
    ''' </summary>
    Private refEndField As String
    Private refStartField As String
    ''' <summary>
    ''' Created with each Pipe, so a new pipe always writes a CircPipe element carrying the initial
    ''' diameter.
    ''' </summary>
    Private circPipeField As New LandXMLPipeNetworksPipeNetworkPipesPipeCircPipe

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property refEnd() As String
        Get
            Return Me.refEndField
        End Get
        Set(ByVal value As String)
            Me.refEndField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property refStart() As String
        Get
            Return Me.refStartField
        End Get
        Set(ByVal value As String)
            Me.refStartField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("CircPipe")> _
    Public Property CircPipe() As LandXMLPipeNetworksPipeNetworkPipesPipeCircPipe
        Get
            Return Me.circPipeField
        End Get
        Set(ByVal value As LandXMLPipeNetworksPipeNetworkPipesPipeCircPipe)
            Me.circPipeField = value
        End Set
    End Property

End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLPipeNetworksPipeNetworkPipesPipeCircPipe

    ''' <summary>
    ''' Written out as diameter="*" until a real size is assigned.
    ''' </summary>
    Private diameterField As String = "*"

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property diameter() As String
        Get
            Return Me.diameterField
        End Get
        Set(ByVal value As String)
            Me.diameterField = value
        End Set
    End Property

End Class
