' Maps a LandXML-style document onto a tree of classes that XmlSerializer reads and writes.
' LandXML is the root: it holds arrays of child groups and keeps its own attributes as plain
' strings. Read loads a whole tree from a file, Write saves it back to a file, and Clone copies it
' in memory through BinaryFormatter, which is why every class in the tree is marked Serializable.
' Point groups hold CgPoint entries, and feature groups hold PlanFeature entries that in turn hold
' Chain entries; at each level an Add method grows the array one slot at a time. Properties marked
' XmlIgnore live only in memory, so Clone keeps them but a Write and Read round trip drops them.
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization


''' <summary>
''' Root of the tree, and the only type that Read, Write and Clone act on. XmlRoot gives no name, so
''' the root element is written and expected as LandXML.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlRootAttribute(IsNullable:=False)> _
Public Class LandXML
    Implements ICloneable

    Private unitsField() As LandXMLUnitsImperial

    Private coordinateSystemField() As LandXMLCoordinateSystem

    Private projectField() As LandXMLProject

    Private applicationField() As LandXMLApplication

    Private cgPointsField() As LandXMLCgPoints

    Private planFeaturesField() As LandXMLPlanFeatures

    Private pipeNetworksField() As LandXMLPipeNetworks

    Private surveyField() As LandXMLSurvey

    Private dateField As String

    Private timeField As String

    Private versionField As String

    Private languageField As String

    Private readOnlyField As String

    ''' <summary>
    ''' XmlArrayItem writes the whole array inside one Units wrapper element, with each entry as an
    ''' Imperial child. When the array is Nothing, no Units element is written.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Imperial", GetType(LandXMLUnitsImperial), IsNullable:=False)> _
    Public Property Units() As LandXMLUnitsImperial()
        Get
            Return Me.unitsField
        End Get
        Set(ByVal value() As LandXMLUnitsImperial)
            Me.unitsField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlElement on an array property writes each entry as its own CoordinateSystem element
    ''' directly under the root, with no wrapper. Reading gathers those elements back into the array
    ''' in document order. Project, Application, PlanFeatures, PipeNetworks and Survey follow the
    ''' same pattern.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CoordinateSystem")> _
    Public Property CoordinateSystem() As LandXMLCoordinateSystem()
        Get
            Return Me.coordinateSystemField
        End Get
        Set(ByVal value() As LandXMLCoordinateSystem)
            Me.coordinateSystemField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Project")> _
    Public Property Project() As LandXMLProject()
        Get
            Return Me.projectField
        End Get
        Set(ByVal value() As LandXMLProject)
            Me.projectField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Application")> _
    Public Property Application() As LandXMLApplication()
        Get
            Return Me.applicationField
        End Get
        Set(ByVal value() As LandXMLApplication)
            Me.applicationField = value
        End Set
    End Property

    ''' <summary>
    ''' Same element-per-entry mapping as the properties around it. The Unqualified form means the
    ''' CgPoints elements are written without a namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CgPoints", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property CgPoints() As LandXMLCgPoints()
        Get
            Return Me.cgPointsField
        End Get
        Set(ByVal value() As LandXMLCgPoints)
            Me.cgPointsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("PlanFeatures")> _
    Public Property PlanFeatures() As LandXMLPlanFeatures()
        Get
            Return Me.planFeaturesField
        End Get
        Set(ByVal value() As LandXMLPlanFeatures)
            Me.planFeaturesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("PipeNetworks")> _
    Public Property PipeNetworks() As LandXMLPipeNetworks()
        Get
            Return Me.pipeNetworksField
        End Get
        Set(ByVal value() As LandXMLPipeNetworks)
            Me.pipeNetworksField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Survey")> _
    Public Property Survey() As LandXMLSurvey()
        Get
            Return Me.surveyField
        End Get
        Set(ByVal value() As LandXMLSurvey)
            Me.surveyField = value
        End Set
    End Property

    ''' <summary>
    ''' Root attributes are kept as raw strings, so the serializer neither parses nor checks them
    ''' and any text round-trips unchanged. The brackets are needed only because date is a Visual
    ''' Basic keyword; the XML attribute is still named date.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [date]() As String
        Get
            Return Me.dateField
        End Get
        Set(ByVal value As String)
            Me.dateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property time() As String
        Get
            Return Me.timeField
        End Get
        Set(ByVal value As String)
            Me.timeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property version() As String
        Get
            Return Me.versionField
        End Get
        Set(ByVal value As String)
            Me.versionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed for the same reason as date, because ReadOnly is a keyword; the attribute is
    ''' written as readOnly.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [readOnly]() As String
        Get
            Return Me.readOnlyField
        End Get
        Set(ByVal value As String)
            Me.readOnlyField = value
        End Set
    End Property

    ''' <summary>
    ''' Reads Length through late binding on Object, so the one helper serves every array property.
    ''' Nothing counts as 0, which lets the Add methods start from a tree that has never had that
    ''' array set. This late binding compiles only with Option Strict Off.
    ''' </summary>
    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function

    ''' <summary>
    ''' Appends one point group and returns it. There is no As clause, so the return type is Object
    ''' and callers must cast.
    ''' </summary>
    Function AddPoints(ByVal value As LandXMLCgPoints)
        ' ReDim Preserve on a property reads the array, makes a new one whose upper bound equals
        ' the old length, copies the entries and assigns it back through the setter. For example,
        ' 3 entries give upper bound 3 and length 4; Nothing gives upper bound 0 and one slot.
        ReDim Preserve CgPoints(Count(CgPoints))
        ' Count now sees the grown array, so Count minus 1 is the new empty slot: index 3 when the
        ' new length is 4, and index 0 on the first add.
        CgPoints(Count(CgPoints) - 1) = value
        ' Returns the entry just stored, the same reference as value, so a caller can keep filling
        ' the group it added.
        AddPoints = CgPoints(Count(CgPoints) - 1)
    End Function

    ''' <summary>
    ''' Same grow-by-one steps as AddPoints, applied to the feature group array. The result is
    ''' returned as Object.
    ''' </summary>
    Function AddFeatures(ByVal value As LandXMLPlanFeatures)
        ReDim Preserve PlanFeatures(Count(PlanFeatures))
        PlanFeatures(Count(PlanFeatures) - 1) = value
        AddFeatures = PlanFeatures(Count(PlanFeatures) - 1)
    End Function

    ''' <summary>
    ''' Same grow-by-one steps as AddPoints, applied to the pipe network array. The result is
    ''' returned as Object.
    ''' </summary>
    Function AddPipeNetworks(ByVal value As LandXMLPipeNetworks)
        ReDim Preserve PipeNetworks(Count(PipeNetworks))
        PipeNetworks(Count(PipeNetworks) - 1) = value
        AddPipeNetworks = PipeNetworks(Count(PipeNetworks) - 1)
    End Function

    ''' <summary>
    ''' Saves the whole tree as XML. With append set to False, any existing file at OutputName is
    ''' replaced. StreamWriter writes UTF-8 by default. Properties marked XmlIgnore are not written.
    ''' </summary>
    Sub Write(ByVal OutputName As String)
        Using sw As New System.IO.StreamWriter(OutputName, False)
            ' A new serializer is built on each call for the root type; nested types are reached
            ' through the property types.
            Dim xs As New XmlSerializer(GetType(LandXML))
            xs.Serialize(sw, Me)
        End Using
    End Sub

    ''' <summary>
    ''' Deserialize returns Object, and it is converted to LandXML on return. The Using block
    ''' disposes the file after the result is produced. A missing file throws from OpenRead. The
    ''' file is handed over as bytes, so its byte order mark or XML declaration sets the encoding.
    ''' </summary>
    Shared Function Read(ByVal fn As String) As LandXML
        Using sr As System.IO.Stream = System.IO.File.OpenRead(fn)
            ' By default XmlSerializer skips elements and attributes that have no matching
            ' property instead of failing, so content outside these classes is dropped on load.
            Dim xs As XmlSerializer = New XmlSerializer(GetType(LandXML))
            ' The stream is wrapped in NamespaceIgnore before deserializing.
            Return xs.Deserialize(New NamespaceIgnore(sr))
        End Using
    End Function

    ' Implement ICloneable.Clone, doing a deep copy.
    Public Function Clone() As Object Implements ICloneable.Clone
        ' BinaryFormatter copies private fields rather than XML properties. The copy therefore
        ' keeps XmlIgnore values and the DS and CM caches, which XML alone would not carry.
        Using ms As New System.IO.MemoryStream()
            ' A Nothing surrogate selector and a Clone streaming context are used. Serialize
            ' throws if any object in the tree belongs to a type that is not marked Serializable.
            Dim bf As New BinaryFormatter(Nothing, _
               New StreamingContext(StreamingContextStates.Clone))
            bf.Serialize(ms, Me)
            ' Rewinds the stream to the start. Without this, Deserialize would begin reading at
            ' the end of what was just written and throw.
            ms.Seek(0, System.IO.SeekOrigin.Begin)
            ' The result is a new object graph that shares no references with this one. It comes
            ' back as Object, so callers must cast it to LandXML.
            Return bf.Deserialize(ms)
        End Using
    End Function
End Class

''' <summary>
''' One Imperial entry inside Units. Each unit is a free-text attribute, and no value is checked
''' against a list.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLUnitsImperial

    Private areaUnitField As String

    Private linearUnitField As String

    Private volumeUnitField As String

    Private temperatureUnitField As String

    Private pressureUnitField As String

    Private angularUnitField As String

    Private latLongAngularUnitField As String

    Private elevationUnitField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property areaUnit() As String
        Get
            Return Me.areaUnitField
        End Get
        Set(ByVal value As String)
            Me.areaUnitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property linearUnit() As String
        Get
            Return Me.linearUnitField
        End Get
        Set(ByVal value As String)
            Me.linearUnitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property volumeUnit() As String
        Get
            Return Me.volumeUnitField
        End Get
        Set(ByVal value As String)
            Me.volumeUnitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property temperatureUnit() As String
        Get
            Return Me.temperatureUnitField
        End Get
        Set(ByVal value As String)
            Me.temperatureUnitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property pressureUnit() As String
        Get
            Return Me.pressureUnitField
        End Get
        Set(ByVal value As String)
            Me.pressureUnitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property angularUnit() As String
        Get
            Return Me.angularUnitField
        End Get
        Set(ByVal value As String)
            Me.angularUnitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property latLongAngularUnit() As String
        Get
            Return Me.latLongAngularUnitField
        End Get
        Set(ByVal value As String)
            Me.latLongAngularUnitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property elevationUnit() As String
        Get
            Return Me.elevationUnitField
        End Get
        Set(ByVal value As String)
            Me.elevationUnitField = value
        End Set
    End Property
End Class

''' <summary>
''' Coordinate system settings kept as string attributes. A property left Nothing is omitted from
''' the output.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLCoordinateSystem

    Private nameField As String

    Private horizontalDatumField As String

    Private verticalDatumField As String

    Private ellipsoidNameField As String

    Private geocentricCoordinateSystemNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property horizontalDatum() As String
        Get
            Return Me.horizontalDatumField
        End Get
        Set(ByVal value As String)
            Me.horizontalDatumField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property verticalDatum() As String
        Get
            Return Me.verticalDatumField
        End Get
        Set(ByVal value As String)
            Me.verticalDatumField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ellipsoidName() As String
        Get
            Return Me.ellipsoidNameField
        End Get
        Set(ByVal value As String)
            Me.ellipsoidNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property geocentricCoordinateSystemName() As String
        Get
            Return Me.geocentricCoordinateSystemNameField
        End Get
        Set(ByVal value As String)
            Me.geocentricCoordinateSystemNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Project name and description, stored as attributes.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLProject

    Private nameField As String

    Private descField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property
End Class

''' <summary>
''' Describes the program that produced the file. All fields are strings, including timeStamp, which
''' is never parsed.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLApplication

    Private nameField As String

    Private descField As String

    Private manufacturerField As String

    Private versionField As String

    Private manufacturerURLField As String

    Private timeStampField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property manufacturer() As String
        Get
            Return Me.manufacturerField
        End Get
        Set(ByVal value As String)
            Me.manufacturerField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property version() As String
        Get
            Return Me.versionField
        End Get
        Set(ByVal value As String)
            Me.versionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property manufacturerURL() As String
        Get
            Return Me.manufacturerURLField
        End Get
        Set(ByVal value As String)
            Me.manufacturerURLField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property timeStamp() As String
        Get
            Return Me.timeStampField
        End Get
        Set(ByVal value As String)
            Me.timeStampField = value
        End Set
    End Property
End Class

''' <summary>
''' A named group of CgPoint entries. Only name, desc and the points go to XML; lock, source and
''' GroupType stay in memory.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLCgPoints

    Private cgPointField() As LandXMLCgPointsCgPoint

    Private nameField As String

    Private descField As String

    Private lockedField As Boolean = False

    Private sourceField As Boolean = False

    ''' <summary>
    ''' IsNullable True means a Nothing entry in the array is written as a CgPoint element marked
    ''' xsi:nil instead of being skipped, so positions are kept on a round trip.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CgPoint", Form:=Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=True)> _
    Public Property CgPoint() As LandXMLCgPointsCgPoint()
        Get
            Return Me.cgPointField
        End Get
        Set(ByVal value() As LandXMLCgPointsCgPoint)
            Me.cgPointField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    ''' <summary>
    ''' A typed version of Count that needs no late binding. It returns 0 while CgPoint is Nothing.
    ''' </summary>
    Private Function Count() As Integer
        If CgPoint Is Nothing Then
            Return 0
        Else
            Return CgPoint.Length
        End If
    End Function

    ''' <summary>
    ''' Appends one point through the same ReDim Preserve steps as the root Add methods. For
    ''' example, with two points the upper bound becomes 2, index 2 receives value, and the same
    ''' reference is returned.
    ''' </summary>
    Function AddPoint(ByVal value As LandXMLCgPointsCgPoint) As LandXMLCgPointsCgPoint
        ReDim Preserve CgPoint(Count())
        CgPoint(Count() - 1) = value
        AddPoint = CgPoint(Count() - 1)
    End Function

    ''' <summary>
    ''' Lists that call ToString show the group name. When name is unset, this returns Nothing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return name
    End Function

    ''' <summary>
    ''' In-memory flag only. After Read it is always False, the field default, while Clone carries
    ''' its current value across.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property isLocked() As Boolean
        Get
            Return Me.lockedField
        End Get
        Set(ByVal value As Boolean)
            Me.lockedField = value
        End Set
    End Property

    ''' <summary>
    ''' In-memory flag only. It behaves like isLocked: False after Read, copied by Clone.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property isSource() As Boolean
        Get
            Return Me.sourceField
        End Get
        Set(ByVal value As Boolean)
            Me.sourceField = value
        End Set
    End Property

    Private groupTypeField As String

    ''' <summary>
    ''' In-memory tag with no XML form. Read leaves it Nothing; Clone copies it.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GroupType() As String
        Get
            Return Me.groupTypeField
        End Get
        Set(ByVal value As String)
            Me.groupTypeField = value
        End Set
    End Property
End Class

''' <summary>
''' A single point. Every field is a string attribute except Value, which is the element's text.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLCgPointsCgPoint

    Private nameField As String

    Private zoneNumberField As String

    Private roleField As String

    Private codeField As String

    Private descField As String

    Private pntRefField As String

    Private pointGeometryField As String

    Private dTMAttributeField As String

    Private valueField As String

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create points while reading.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' PntRef defaults to Nothing, and a Nothing attribute is left out of the output. Inside this
    ''' constructor, Name refers to the parameter and Me.name refers to the property.
    ''' </summary>
    Public Sub New(ByVal Name As String, Optional ByVal PntRef As String = Nothing)
        Me.name = Name
        Me.pntRef = PntRef
    End Sub

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property zoneNumber() As String
        Get
            Return Me.zoneNumberField
        End Get
        Set(ByVal value As String)
            Me.zoneNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property role() As String
        Get
            Return Me.roleField
        End Get
        Set(ByVal value As String)
            Me.roleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property code() As String
        Get
            Return Me.codeField
        End Get
        Set(ByVal value As String)
            Me.codeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property pntRef() As String
        Get
            Return Me.pntRefField
        End Get
        Set(ByVal value As String)
            Me.pntRefField = value
        End Set
    End Property

    <Xml.Serialization.XmlAttributeAttribute()> _
    Public Property pointGeometry() As String
        Get
            Return pointGeometryField
        End Get
        Set(ByVal value As String)
            pointGeometryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DTMAttribute() As String
        Get
            Return Me.dTMAttributeField
        End Get
        Set(ByVal value As String)
            Me.dTMAttributeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlText maps Value to the element's text content rather than to an attribute. For example, a
    ''' CgPoint element with name 1 and text 10 20 30 gives Value "10 20 30".
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

''' <summary>
''' A named group of PlanFeature entries. Its lock, source and GroupType values are in-memory only,
''' like those on point groups.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLPlanFeatures

    Private nameField As String

    Private descField As String

    Private lockedField As Boolean = False

    Private sourceField As Boolean = False

    Private planFeatureField() As LandXMLPlanFeaturesPlanFeature

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("PlanFeature")> _
    Public Property PlanFeature() As LandXMLPlanFeaturesPlanFeature()
        Get
            Return Me.planFeatureField
        End Get
        Set(ByVal value() As LandXMLPlanFeaturesPlanFeature)
            Me.planFeatureField = value
        End Set
    End Property

    ''' <summary>
    ''' The same late-bound counter as on the root, with Nothing counted as 0.
    ''' </summary>
    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function

    ''' <summary>
    ''' Appends one feature by growing the array by one and filling the last slot. The added entry
    ''' is returned as Object.
    ''' </summary>
    Function AddFeature(ByVal value As LandXMLPlanFeaturesPlanFeature)
        ReDim Preserve PlanFeature(Count(PlanFeature))
        PlanFeature(Count(PlanFeature) - 1) = value
        AddFeature = PlanFeature(Count(PlanFeature) - 1)
    End Function

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property isLocked() As Boolean
        Get
            Return Me.lockedField
        End Get
        Set(ByVal value As Boolean)
            Me.lockedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property isSource() As Boolean
        Get
            Return Me.sourceField
        End Get
        Set(ByVal value As Boolean)
            Me.sourceField = value
        End Set
    End Property

    Private groupTypeField As String

    ''' <summary>
    ''' In-memory tag with no XML form. Read leaves it Nothing; Clone copies it.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GroupType() As String
        Get
            Return Me.groupTypeField
        End Get
        Set(ByVal value As String)
            Me.groupTypeField = value
        End Set
    End Property

End Class

''' <summary>
''' One plan feature: attributes, an optional FieldNote element, and a CoordGeom list of Chain
''' entries. Setting desc also refreshes DS and CM.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLPlanFeaturesPlanFeature

    Private fieldNoteField As String

    Private coordGeomField() As LandXMLPlanFeaturesPlanFeatureCoordGeomChain

    Private nameField As String

    Private descField As String

    Private stateField As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets only the name. The other fields stay Nothing until assigned.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        Me.name = Name
    End Sub

    ''' <summary>
    ''' FieldNote carries no XML attribute marker, so XmlSerializer writes it as a child element
    ''' named FieldNote.
    ''' </summary>
    Public Property FieldNote() As String
        Get
            Return Me.fieldNoteField
        End Get
        Set(ByVal value As String)
            Me.fieldNoteField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as one CoordGeom wrapper element with a Chain child for each entry. Null entries are
    ''' skipped rather than written as nil.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Chain", GetType(LandXMLPlanFeaturesPlanFeatureCoordGeomChain))> _
    Public Property CoordGeom() As LandXMLPlanFeaturesPlanFeatureCoordGeomChain()
        Get
            Return Me.coordGeomField
        End Get
        Set(ByVal value() As LandXMLPlanFeaturesPlanFeatureCoordGeomChain)
            Me.coordGeomField = value
        End Set
    End Property

    ''' <summary>
    ''' The setter also derives DS and CM. XmlSerializer calls this setter while reading, so DS and
    ''' CM are filled after Read too, not only after code assigns desc.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
            Dim parts() As String

            ' Set before the Try, so if Split throws, DS keeps the whole text and CM stays "".
            _ds = Me.descField
            _cm = ""
            Try
                ' Text before the first tab becomes DS and text after it becomes CM. For example,
                ' "Curb" & vbTab & "Edge" gives DS "Curb" and CM "Edge". "A" & vbTab & "B" & vbTab
                ' & "C" gives DS "A" and CM "B" & vbTab & "C". Text with no tab gives DS
                ' equal to the whole text and CM "".
                parts = Split(Me.descField, vbTab, 2)
                _ds = parts(0)
                If parts.Length > 1 Then
                    _cm = parts(1)
                End If
            Catch
            End Try
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property state() As String
        Get
            Return Me.stateField
        End Get
        Set(ByVal value As String)
            Me.stateField = value
        End Set
    End Property

    ''' <summary>
    ''' Cache written only by the desc setter. It stays Nothing until desc is first set, and Clone
    ''' copies it as a field.
    ''' </summary>
    Dim _ds As String

    Dim _cm As String

    ''' <summary>
    ''' Read-only view of the text before the first tab in desc. The only way to change it is to
    ''' assign desc.
    ''' </summary>
    Public ReadOnly Property DS() As String
        Get
            Return _ds
        End Get
    End Property
    ''' <summary>
    ''' Read-only view of everything after the first tab in desc, further tabs included. It is ""
    ''' when desc has no tab.
    ''' </summary>
    Public ReadOnly Property CM() As String
        Get
            Return _cm
        End Get
    End Property

    Private Function Count(ByVal obj As Object) As Integer
        If obj Is Nothing Then
            Return 0
        Else
            Return obj.Length
        End If
    End Function
    ''' <summary>
    ''' Appends one chain through the same grow-by-one steps. Because CoordGeom begins as Nothing,
    ''' the first call creates a one-slot array.
    ''' </summary>
    Function AddCoorGeom(ByVal value As LandXMLPlanFeaturesPlanFeatureCoordGeomChain)
        ReDim Preserve CoordGeom(Count(CoordGeom))
        CoordGeom(Count(CoordGeom) - 1) = value
        AddCoorGeom = CoordGeom(Count(CoordGeom) - 1)
    End Function

End Class

''' <summary>
''' One Chain entry under CoordGeom: string attributes plus text content held in Value.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class LandXMLPlanFeaturesPlanFeatureCoordGeomChain

    Private stationField As String

    Private dTMAttributeField As String

    Private zoneField As String

    Private codeField As String

    Private descField As String

    Private valueField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property station() As String
        Get
            Return Me.stationField
        End Get
        Set(ByVal value As String)
            Me.stationField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DTMAttribute() As String
        Get
            Return Me.dTMAttributeField
        End Get
        Set(ByVal value As String)
            Me.dTMAttributeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property zone() As String
        Get
            Return Me.zoneField
        End Get
        Set(ByVal value As String)
            Me.zoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property code() As String
        Get
            Return Me.codeField
        End Get
        Set(ByVal value As String)
            Me.codeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property desc() As String
        Get
            Return Me.descField
        End Get
        Set(ByVal value As String)
            Me.descField = value
        End Set
    End Property

    ''' <summary>
    ''' The element's text content. Attributes such as station and code sit on the same Chain
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class
