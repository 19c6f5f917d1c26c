''' <summary>
''' Checks LandXML.Read and Write on real files in the temp folder, made by Save and WriteAndRead.
''' It covers a namespaced root with attributes, units and points, and a full round trip of groups
''' and features. It checks text in a Latin-1 declared file and the exceptions for a missing file or
''' a foreign root. It also covers overwriting a longer file, the loss of runtime group flags in a
''' round trip, and a NewDataSet wrapper read through NamespaceIgnore.
''' </summary>
Public Class ReadWriteTests

    ''' <summary>
    ''' Root is left open after its namespace attributes so that each test appends its own root
    ''' attributes and the closing bracket. It declares a default namespace, so the read must accept
    ''' elements in that namespace.
    ''' </summary>
    Const Root As String = "<LandXML xmlns=""http://www.landxml.org/schema/LandXML-1.2"" " &
        "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" " &
        "xsi:schemaLocation=""http://www.landxml.org/schema/LandXML-1.2 LandXML-1.2.xsd"" "

    <Fact>
    Public Sub Read_NamespacedFile_GivesRootAttributesUnitsAndPoints()
        Dim doc As LandXML = LandXML.Read(Save(Root &
            "date=""2026-12-16"" time=""09:30:00"" version=""1.2"" language=""English"" readOnly=""false"">" &
            "<Units><Imperial linearUnit=""USSurveyFoot"" angularUnit=""decimal degrees"" /></Units>" &
            "<CgPoints name=""Control"" desc=""Pins"">" &
            "<CgPoint name=""1"" code=""CP"" desc=""Iron pin"" pntRef=""9"">5000 10000 100</CgPoint>" &
            "<CgPoint name=""2"" zoneNumber=""3"" role=""control"" pointGeometry=""point"" DTMAttribute=""exclude"">5100 10050 101</CgPoint>" &
            "</CgPoints></LandXML>"))

        ' Every value is compared as text, exactly as it appears in the file.
        Assert.Equal({"2026-12-16", "09:30:00", "1.2", "English", "false"},
                     {doc.date, doc.time, doc.version, doc.language, doc.readOnly})
        ' Units(0) here holds the Imperial element, so its unit attributes are read straight from
        ' it.
        Assert.Equal("USSurveyFoot", doc.Units(0).linearUnit)
        Assert.Equal("decimal degrees", doc.Units(0).angularUnit)
        Dim group As LandXMLCgPoints = Assert.Single(doc.CgPoints)
        Assert.Equal({"Control", "Pins"}, {group.name, group.desc})
        Dim first As LandXMLCgPointsCgPoint = group.CgPoint(0)
        Assert.Equal({"1", "CP", "Iron pin", "9", "5000 10000 100"},
                     {first.name, first.code, first.desc, first.pntRef, first.Value})
        Dim second As LandXMLCgPointsCgPoint = group.CgPoint(1)
        Assert.Equal({"2", "3", "control", "point", "exclude", "5100 10050 101"},
                     {second.name, second.zoneNumber, second.role, second.pointGeometry, second.DTMAttribute, second.Value})
    End Sub

    <Fact>
    Public Sub WriteThenRead_GivesTheSameValuesBack()
        Dim doc As New LandXML With {.version = "1.2", .date = "2026-12-16"}
        doc.Units = {New LandXMLUnitsImperial With {.areaUnit = "squareFoot"}}
        Dim group As New LandXMLCgPoints With {.name = "Control"}
        ' The two-argument constructor takes the name and then the pntRef, as the values 1 and 9
        ' read back below show.
        group.AddPoint(New LandXMLCgPointsCgPoint("1", "9") With {.code = "CP", .Value = "1.5 2.5 3.5"})
        doc.AddPoints(group)
        Dim features As New LandXMLPlanFeatures With {.name = "Curbs"}
        features.AddFeature(New LandXMLPlanFeaturesPlanFeature("CURB1") With {.FieldNote = "painted", .state = "existing"})
        doc.AddFeatures(features)

        Dim back As LandXML = WriteAndRead(doc)

        Assert.Equal({"1.2", "2026-12-16", "squareFoot"}, {back.version, back.date, back.Units(0).areaUnit})
        Dim point As LandXMLCgPointsCgPoint = back.CgPoints(0).CgPoint(0)
        Assert.Equal({"Control", "1", "9", "CP", "1.5 2.5 3.5"},
                     {back.CgPoints(0).name, point.name, point.pntRef, point.code, point.Value})
        Dim feature As LandXMLPlanFeaturesPlanFeature = back.PlanFeatures(0).PlanFeature(0)
        Assert.Equal({"Curbs", "CURB1", "painted", "existing"},
                     {back.PlanFeatures(0).name, feature.name, feature.FieldNote, feature.state})
    End Sub

    <Fact>
    Public Sub Read_FileDeclaredISO88591_KeepsItsAccentsAndDegreeSign()
        Dim path As String = System.IO.Path.GetTempFileName()
        ' The file is stored as Latin-1, so è and ° are single bytes; Read must follow the
        ' declared encoding to return the same text.
        File.WriteAllText(path, "<?xml version=""1.0"" encoding=""ISO-8859-1""?>" &
            "<LandXML><CgPoints name=""Grève 90°"" /></LandXML>", System.Text.Encoding.GetEncoding("ISO-8859-1"))
        Assert.Equal("Grève 90°", LandXML.Read(path).CgPoints(0).name)
    End Sub

    <Fact>
    Public Sub Read_MissingFile_Throws()
        ' A fresh Guid file name gives a path that does not exist.
        Assert.Throws(Of FileNotFoundException)(
            Sub() LandXML.Read(System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")))
    End Sub

    <Fact>
    Public Sub Read_RootThatIsNotLandXML_Throws()
        ' A root other than LandXML must fail with InvalidOperationException rather than return an
        ' empty document.
        Assert.Throws(Of InvalidOperationException)(Sub() LandXML.Read(Save("<Other version=""1.2"" />")))
    End Sub

    <Fact>
    Public Sub Write_OverwritesALongerExistingFile()
        ' The existing file is over 5000 characters, far longer than the new output, so a leftover
        ' tail would still contain old. The check shows that Write replaces the whole file rather
        ' than writing over its start.
        Dim path As String = Save("<LandXML version=""old"">" & New String(" "c, 5000) & "</LandXML>")
        Dim doc As New LandXML With {.version = "1.2"}
        doc.Write(path)
        Assert.DoesNotContain("old", File.ReadAllText(path))
        Assert.Equal("1.2", LandXML.Read(path).version)
    End Sub

    <Fact>
    Public Sub WriteThenRead_DropsTheRuntimeFlags()
        Dim doc As New LandXML
        doc.AddPoints(New LandXMLCgPoints With {.isLocked = True, .isSource = True, .GroupType = "points"})
        doc.AddFeatures(New LandXMLPlanFeatures With {.isLocked = True, .isSource = True, .GroupType = "features"})
        doc.AddPipeNetworks(New LandXMLPipeNetworks With {.isLocked = True, .isSource = True, .GroupType = "pipes"})

        Dim back As LandXML = WriteAndRead(doc)

        ' The items are typed Object, so isLocked, isSource and GroupType are reached by late
        ' binding and the three group types need no shared base.
        For Each group In New Object() {back.CgPoints(0), back.PlanFeatures(0), back.PipeNetworks(0)}
            Assert.False(group.isLocked)
            Assert.False(group.isSource)
            ' The flags come back False and GroupType Nothing, so none of the three values is
            ' stored in the file.
            Assert.Null(group.GroupType)
        Next
    End Sub

    <Fact>
    Public Sub NewDataSet_InAnyNamespace_HoldsSeveralLandXMLItems()
        ' The wrapper and the first item use an arbitrary prefix and namespace, and the second
        ' item uses the default LandXML namespace. Both must still bind, because NamespaceIgnore
        ' reports an empty namespace for every node.
        Dim xml As String = "<ds:NewDataSet xmlns:ds=""urn:any"">" &
            "<ds:LandXML version=""1.1""><ds:CgPoints name=""A"" /></ds:LandXML>" &
            "<LandXML xmlns=""http://www.landxml.org/schema/LandXML-1.2"" version=""1.2"" /></ds:NewDataSet>"
        Dim data As NewDataSet
        Using reader As New StringReader(xml)
            ' The serializer reads through NamespaceIgnore, not the StringReader directly, so
            ' prefixed and namespaced nodes match the mappings by local name.
            data = CType(New XmlSerializer(GetType(NewDataSet)).Deserialize(New NamespaceIgnore(reader)), NewDataSet)
        End Using
        Assert.Equal({"1.1", "1.2"}, data.Items.Select(Function(item) item.version))
        Assert.Equal("A", data.Items(0).CgPoints(0).name)
    End Sub
End Class
