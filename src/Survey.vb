' Defines the object tree that XmlSerializer maps to and from survey XML. A Survey holds header
' records with personnel, an equipment list of instrument details, instrument setups and control
' checks, plus date and startTime attributes. Each setup carries the instrument points it holds
' and its raw observations, and each observation carries target points and offset values. All data
' is kept as strings exactly as read or assigned, so angles, distances, heights and times are
' neither parsed nor validated here. None of these types has an Add helper, so arrays must be
' built in full and assigned through their properties.
Option Strict Off
Option Explicit On

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurvey

    ''' <summary>
    ''' Arrays marked XmlElement are written as repeated child elements directly under Survey with
    ''' no wrapper, and a Nothing array produces no elements at all.
    ''' </summary>
    Private surveyHeaderField() As LandXMLSurveySurveyHeader
    ''' <summary>
    ''' Equipment is the one array here written with a wrapper: an Equipment element holding
    ''' InstrumentDetails items. Because IsNullable is False, a Nothing slot is left out instead of
    ''' being written as a nil element.
    ''' </summary>
    Private equipmentField() As LandXMLSurveyEquipmentInstrumentDetails
    Private instrumentSetupField() As LandXMLSurveyInstrumentSetup
    Private controlChecksField() As LandXMLSurveyControlChecks
    ''' <summary>
    ''' The date property is bracketed because Date is a Visual Basic keyword; the XML attribute
    ''' name is still date. Neither value has a format enforced when set or read.
    ''' </summary>
    Private dateField As String
    Private startTimeField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("SurveyHeader")> _
    Public Property SurveyHeader() As LandXMLSurveySurveyHeader()
        Get
            ' Returns the stored array itself, so replacing one of its slots changes this Survey
            ' without going through the setter.
            Return Me.surveyHeaderField
        End Get
        Set(ByVal value() As LandXMLSurveySurveyHeader)
            ' Assignment replaces the whole array by reference; to add a header, build a longer
            ' array and assign it here.
            Me.surveyHeaderField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("InstrumentDetails", GetType(LandXMLSurveyEquipmentInstrumentDetails), IsNullable:=False)> _
    Public Property Equipment() As LandXMLSurveyEquipmentInstrumentDetails()
        Get
            Return Me.equipmentField
        End Get
        Set(ByVal value() As LandXMLSurveyEquipmentInstrumentDetails)
            Me.equipmentField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("InstrumentSetup")> _
    Public Property InstrumentSetup() As LandXMLSurveyInstrumentSetup()
        Get
            Return Me.instrumentSetupField
        End Get
        Set(ByVal value() As LandXMLSurveyInstrumentSetup)
            Me.instrumentSetupField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ControlChecks")> _
    Public Property ControlChecks() As LandXMLSurveyControlChecks()
        Get
            Return Me.controlChecksField
        End Get
        Set(ByVal value() As LandXMLSurveyControlChecks)
            Me.controlChecksField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property [date]() As String
        Get
            Return Me.dateField
        End Get
        Set(ByVal value As String)
            Me.dateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property startTime() As String
        Get
            Return Me.startTimeField
        End Get
        Set(ByVal value As String)
            Me.startTimeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurveySurveyHeader

    ''' <summary>
    ''' Personnel entries are written as repeated Personnel elements inside SurveyHeader, and the
    ''' scalar fields become attributes of SurveyHeader.
    ''' </summary>
    Private personnelField() As LandXMLSurveySurveyHeaderPersonnel
    Private nameField As String
    ''' <summary>
    ''' temperature and pressure are stored as text, so their units and number format are whatever
    ''' the XML or the caller supplied.
    ''' </summary>
    Private temperatureField As String
    Private pressureField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Personnel")> _
    Public Property Personnel() As LandXMLSurveySurveyHeaderPersonnel()
        Get
            Return Me.personnelField
        End Get
        Set(ByVal value() As LandXMLSurveySurveyHeaderPersonnel)
            Me.personnelField = value
        End Set
    End Property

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
    Public Property temperature() As String
        Get
            Return Me.temperatureField
        End Get
        Set(ByVal value As String)
            Me.temperatureField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property pressure() As String
        Get
            Return Me.pressureField
        End Get
        Set(ByVal value As String)
            Me.pressureField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurveySurveyHeaderPersonnel

    ''' <summary>
    ''' Only attributes with a value are written; the serializer omits an attribute whose string is
    ''' Nothing, so a blank role leaves no role attribute.
    ''' </summary>
    Private nameField As String
    Private roleField As String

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
    Public Property role() As String
        Get
            Return Me.roleField
        End Get
        Set(ByVal value As String)
            Me.roleField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurveyEquipmentInstrumentDetails

    ''' <summary>
    ''' Corrections has no attribute marker, so it becomes a child element named Corrections inside
    ''' each InstrumentDetails item, while every other field here becomes an attribute.
    ''' </summary>
    Private correctionsField As String
    Private idField As String
    Private manufacturerField As String
    Private modelField As String
    Private serialNumberField As String
    ''' <summary>
    ''' edmAccuracyConstant and edmAccuracyppm are stored as two independent strings, and no code
    ''' here combines them into a single figure.
    ''' </summary>
    Private edmAccuracyConstantField As String
    Private edmAccuracyppmField As String
    ''' <summary>
    ''' stadiaFactor sits on the instrument details, separate from the stadia readings in each raw
    ''' observation; nothing here links the two.
    ''' </summary>
    Private stadiaFactorField As String

    '''<remarks/>
    Public Property Corrections() As String
        Get
            Return Me.correctionsField
        End Get
        Set(ByVal value As String)
            Me.correctionsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property manufacturer() As String
        Get
            Return Me.manufacturerField
        End Get
        Set(ByVal value As String)
            Me.manufacturerField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property model() As String
        Get
            Return Me.modelField
        End Get
        Set(ByVal value As String)
            Me.modelField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property serialNumber() As String
        Get
            Return Me.serialNumberField
        End Get
        Set(ByVal value As String)
            Me.serialNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property edmAccuracyConstant() As String
        Get
            Return Me.edmAccuracyConstantField
        End Get
        Set(ByVal value As String)
            Me.edmAccuracyConstantField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property edmAccuracyppm() As String
        Get
            Return Me.edmAccuracyppmField
        End Get
        Set(ByVal value As String)
            Me.edmAccuracyppmField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property stadiaFactor() As String
        Get
            Return Me.stadiaFactorField
        End Get
        Set(ByVal value As String)
            Me.stadiaFactorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurveyInstrumentSetup

    ''' <summary>
    ''' Each setup owns its own point and observation arrays, so observations stay grouped under the
    ''' setup they were read with. Both arrays are written as repeated child elements of
    ''' InstrumentSetup.
    ''' </summary>
    Private instrumentPointField() As LandXMLSurveyInstrumentSetupInstrumentPoint
    Private rawObservationField() As LandXMLSurveyInstrumentSetupRawObservation
    ''' <summary>
    ''' id, stationName, instrumentHeight and status are all attributes of the InstrumentSetup
    ''' element. instrumentHeight is text, so any arithmetic with it needs parsing by the caller.
    ''' </summary>
    Private idField As String
    Private stationNameField As String
    Private instrumentHeightField As String
    Private statusField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("InstrumentPoint")> _
    Public Property InstrumentPoint() As LandXMLSurveyInstrumentSetupInstrumentPoint()
        Get
            Return Me.instrumentPointField
        End Get
        Set(ByVal value() As LandXMLSurveyInstrumentSetupInstrumentPoint)
            Me.instrumentPointField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RawObservation")> _
    Public Property RawObservation() As LandXMLSurveyInstrumentSetupRawObservation()
        Get
            Return Me.rawObservationField
        End Get
        Set(ByVal value() As LandXMLSurveyInstrumentSetupRawObservation)
            Me.rawObservationField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal value As String)
            Me.idField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property stationName() As String
        Get
            Return Me.stationNameField
        End Get
        Set(ByVal value As String)
            Me.stationNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property instrumentHeight() As String
        Get
            Return Me.instrumentHeightField
        End Get
        Set(ByVal value As String)
            Me.instrumentHeightField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set(ByVal value As String)
            Me.statusField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurveyInstrumentSetupInstrumentPoint

    ''' <summary>
    ''' Every field becomes an attribute of InstrumentPoint. pntRef is a plain string and is not
    ''' resolved against any other point in this class.
    ''' </summary>
    Private nameField As String
    Private pntRefField As String
    Private pointGeometryField As String
    ''' <summary>
    ''' The backing field name starts with a lower-case d, but the XML attribute keeps the property
    ''' name DTMAttribute, since XmlAttribute uses the property name when no name is given.
    ''' </summary>
    Private dTMAttributeField As String
    Private codeField As String
    Private descField As String
    ''' <summary>
    ''' timeStamp is present here but absent from TargetPoint, which otherwise has the same
    ''' attribute set.
    ''' </summary>
    Private timeStampField As String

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
    Public Property pntRef() As String
        Get
            Return Me.pntRefField
        End Get
        Set(ByVal value As String)
            Me.pntRefField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property pointGeometry() As String
        Get
            Return Me.pointGeometryField
        End Get
        Set(ByVal value As String)
            Me.pointGeometryField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DTMAttribute() As String
        Get
            Return Me.dTMAttributeField
        End Get
        Set(ByVal value As String)
            Me.dTMAttributeField = value
        End Set
    End Property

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
    Public Property timeStamp() As String
        Get
            Return Me.timeStampField
        End Get
        Set(ByVal value As String)
            Me.timeStampField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurveyInstrumentSetupRawObservation

    ''' <summary>
    ''' TargetPoint and OffsetVals are the only child elements of a RawObservation; every other
    ''' member below is written as an attribute of the RawObservation element.
    ''' </summary>
    Private targetPointField() As LandXMLSurveyInstrumentSetupRawObservationTargetPoint
    Private offsetValsField() As LandXMLSurveyInstrumentSetupRawObservationOffsetVals
    Private timeStampField As String
    Private directFaceField As String
    ''' <summary>
    ''' The angles and distances are independent strings. horizDistance is not derived from
    ''' slopeDistance and zenithAngle, so any of them may be present or absent.
    ''' </summary>
    Private horizAngleField As String
    Private zenithAngleField As String
    Private targetHeightField As String
    ''' <summary>
    ''' circlePositionSet and directFace are stored exactly as given, with no check that they agree
    ''' across observations in the same setup.
    ''' </summary>
    Private circlePositionSetField As String
    Private slopeDistanceField As String
    Private horizDistanceField As String
    Private unusedField As String
    Private statusField As String
    ''' <summary>
    ''' upperStadia, rod and lowerStadia are separate text readings; nothing in this class computes
    ''' a distance from them.
    ''' </summary>
    Private upperStadiaField As String
    Private rodField As String
    Private lowerStadiaField As String
    ''' <summary>
    ''' alignRef, alignStationName and alignOffset are stored as given, and no lookup into any
    ''' alignment happens here.
    ''' </summary>
    Private alignRefField As String
    Private alignStationNameField As String
    Private alignOffsetField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("TargetPoint")> _
    Public Property TargetPoint() As LandXMLSurveyInstrumentSetupRawObservationTargetPoint()
        Get
            ' Returns the stored array itself; there is no per-item helper, so callers index into
            ' it or assign a new array.
            Return Me.targetPointField
        End Get
        Set(ByVal value() As LandXMLSurveyInstrumentSetupRawObservationTargetPoint)
            Me.targetPointField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("OffsetVals")> _
    Public Property OffsetVals() As LandXMLSurveyInstrumentSetupRawObservationOffsetVals()
        Get
            Return Me.offsetValsField
        End Get
        Set(ByVal value() As LandXMLSurveyInstrumentSetupRawObservationOffsetVals)
            Me.offsetValsField = value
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
    Public Property targetHeight() As String
        Get
            Return Me.targetHeightField
        End Get
        Set(ByVal value As String)
            Me.targetHeightField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property circlePositionSet() As String
        Get
            Return Me.circlePositionSetField
        End Get
        Set(ByVal value As String)
            Me.circlePositionSetField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property slopeDistance() As String
        Get
            Return Me.slopeDistanceField
        End Get
        Set(ByVal value As String)
            Me.slopeDistanceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property horizDistance() As String
        Get
            Return Me.horizDistanceField
        End Get
        Set(ByVal value As String)
            Me.horizDistanceField = value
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
            Me.statusField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property upperStadia() As String
        Get
            Return Me.upperStadiaField
        End Get
        Set(ByVal value As String)
            Me.upperStadiaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property rod() As String
        Get
            Return Me.rodField
        End Get
        Set(ByVal value As String)
            Me.rodField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property lowerStadia() As String
        Get
            Return Me.lowerStadiaField
        End Get
        Set(ByVal value As String)
            Me.lowerStadiaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property alignRef() As String
        Get
            Return Me.alignRefField
        End Get
        Set(ByVal value As String)
            Me.alignRefField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property alignStationName() As String
        Get
            Return Me.alignStationNameField
        End Get
        Set(ByVal value As String)
            Me.alignStationNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property alignOffset() As String
        Get
            Return Me.alignOffsetField
        End Get
        Set(ByVal value As String)
            Me.alignOffsetField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
Public Class LandXMLSurveyInstrumentSetupRawObservationTargetPoint

    ''' <summary>
    ''' Same attributes as InstrumentPoint minus timeStamp; each target point is written as a
    ''' TargetPoint element inside its RawObservation, which carries its own timeStamp attribute.
    ''' </summary>
    Private nameField As String
    Private pntRefField As String
    ''' <summary>
    ''' pointGeometry is kept as text, so no geometry value is checked against a fixed list here.
    ''' </summary>
    Private pointGeometryField As String
    Private dTMAttributeField As String
    Private codeField As String
    Private descField As String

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
    Public Property pntRef() As String
        Get
            Return Me.pntRefField
        End Get
        Set(ByVal value As String)
            Me.pntRefField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property pointGeometry() As String
        Get
            Return Me.pointGeometryField
        End Get
        Set(ByVal value As String)
            Me.pointGeometryField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DTMAttribute() As String
        Get
            Return Me.dTMAttributeField
        End Get
        Set(ByVal value As String)
            Me.dTMAttributeField = value
        End Set
    End Property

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
End Class
