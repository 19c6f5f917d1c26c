''' <summary>
''' Checks that a survey read from a file keeps its header, personnel, equipment, instrument setups,
''' raw observations, offsets and control checks as the text written. It also checks how an empty
''' offset attribute differs from a missing one. Each test writes the XML to a temp file with Save,
''' calls LandXML.Read, and walks down the returned object tree.
''' </summary>
Public Class SurveyTests

    <Fact>
    Public Sub Read_Survey_GivesHeaderEquipmentSetupsAndControlChecks()
        ' One document carries every survey part that the assertions read, and Assert.Single also
        ' proves that exactly one Survey came back.
        Dim survey As LandXMLSurvey = Assert.Single(LandXML.Read(Save(
            "<LandXML xmlns=""http://www.landxml.org/schema/LandXML-1.2""><Survey date=""2026-12-15"" startTime=""08:00"">" &
            "<SurveyHeader name=""Site"" temperature=""60"" pressure=""29.9""><Personnel name=""Ann"" role=""chief"" /></SurveyHeader>" &
            "<Equipment><InstrumentDetails id=""T1"" manufacturer=""Maker"" model=""M5"" serialNumber=""42"" edmAccuracyConstant=""2"" edmAccuracyppm=""3"" stadiaFactor=""100"">" &
            "<Corrections>curvature</Corrections></InstrumentDetails></Equipment>" &
            "<InstrumentSetup id=""S1"" stationName=""1"" instrumentHeight=""5.1"" status=""adjusted"">" &
            "<InstrumentPoint name=""1"" pntRef=""10"" timeStamp=""08:01"" />" &
            "<RawObservation horizAngle=""45.3"" zenithAngle=""90"" slopeDistance=""111.8"" targetHeight=""5"" rod=""2.5"">" &
            "<TargetPoint name=""2"" pntRef=""20"" /><OffsetVals offsetLeftRight=""1.5"" /></RawObservation>" &
            "</InstrumentSetup>" &
            "<ControlChecks><FieldNote>checked</FieldNote>" &
            "<TestObservation horizAngle=""10"" setup1RodA=""1.1"" setup2RodB=""2.2""><TargetPoint>BM1</TargetPoint></TestObservation>" &
            "</ControlChecks></Survey></LandXML>")).Survey)

        Assert.Equal({"2026-12-15", "08:00"}, {survey.date, survey.startTime})
        Dim header As LandXMLSurveySurveyHeader = survey.SurveyHeader(0)
        Assert.Equal({"Site", "60", "29.9", "Ann", "chief"},
                     {header.name, header.temperature, header.pressure, header.Personnel(0).name, header.Personnel(0).role})
        Dim instrument As LandXMLSurveyEquipmentInstrumentDetails = Assert.Single(survey.Equipment)
        ' Corrections is text inside InstrumentDetails and is read as a plain string alongside the
        ' attributes.
        Assert.Equal({"T1", "Maker", "M5", "42", "2", "3", "100", "curvature"},
                     {instrument.id, instrument.manufacturer, instrument.model, instrument.serialNumber,
                      instrument.edmAccuracyConstant, instrument.edmAccuracyppm, instrument.stadiaFactor, instrument.Corrections})
        Dim setup As LandXMLSurveyInstrumentSetup = survey.InstrumentSetup(0)
        Assert.Equal({"S1", "1", "5.1", "adjusted"}, {setup.id, setup.stationName, setup.instrumentHeight, setup.status})
        Assert.Equal({"1", "10", "08:01"}, {setup.InstrumentPoint(0).name, setup.InstrumentPoint(0).pntRef, setup.InstrumentPoint(0).timeStamp})
        Dim observation As LandXMLSurveyInstrumentSetupRawObservation = setup.RawObservation(0)
        Assert.Equal({"45.3", "90", "111.8", "5", "2.5"},
                     {observation.horizAngle, observation.zenithAngle, observation.slopeDistance, observation.targetHeight, observation.rod})
        ' Here TargetPoint is an object with name and pntRef attributes. In TestObservation below,
        ' TargetPoint is plain element text instead.
        Assert.Equal({"2", "20"}, {observation.TargetPoint(0).name, observation.TargetPoint(0).pntRef})
        Assert.Equal("1.5", observation.OffsetVals(0).offsetLeftRight)
        Dim checks As LandXMLSurveyControlChecks = survey.ControlChecks(0)
        ' FieldNote under ControlChecks is element text, not an attribute.
        Assert.Equal("checked", checks.FieldNote)
        Dim test As LandXMLSurveyControlChecksTestObservation = Assert.Single(checks.TestObservation)
        Assert.Equal({"BM1", "10", "1.1", "2.2"}, {test.TargetPoint, test.horizAngle, test.setup1RodA, test.setup2RodB})
        ' setup1RodB is absent from the file, so it stays Nothing.
        Assert.Null(test.setup1RodB)
    End Sub

    <Fact>
    Public Sub OffsetVals_EmptyAttributeIsEmptyAndMissingOneIsNothing()
        Dim observation As LandXMLSurveyInstrumentSetupRawObservation = LandXML.Read(Save(
            "<LandXML><Survey><InstrumentSetup><RawObservation>" &
            "<OffsetVals offsetInOut="""" /><OffsetVals offsetLeftRight=""2"" />" &
            "</RawObservation></InstrumentSetup></Survey></LandXML>")).Survey(0).InstrumentSetup(0).RawObservation(0)

        ' An attribute that is present but empty reads as the empty string. The second OffsetVals
        ' has no offsetInOut, so it gives Nothing, and the two cases must stay distinct.
        Assert.Equal("", observation.OffsetVals(0).offsetInOut)
        Assert.Null(observation.OffsetVals(1).offsetInOut)
    End Sub
End Class
