''' <summary>
''' Checks the point and plan feature groups in memory and through a file. Clone must give a deep
''' copy that also keeps the runtime flags isLocked, isSource and GroupType. The Add helpers must
''' return their argument and append in call order, starting from a document with no arrays. A
''' feature's desc must split into DS and CM at its first tab. Writing the document and reading it
''' back shows what reaches the file.
''' </summary>
Public Class GroupTests

    <Fact>
    Public Sub Clone_GivesAnIndependentCopyWithTheRuntimeFlags()
        Dim doc As New LandXML With {.version = "1.2"}
        Dim group As New LandXMLCgPoints With {.name = "Control", .isLocked = True, .isSource = True, .GroupType = "points"}
        group.AddPoint(New LandXMLCgPointsCgPoint("1") With {.Value = "1 2 3"})
        doc.AddPoints(group)
        Dim features As New LandXMLPlanFeatures With {.isLocked = True, .GroupType = "features"}
        features.AddFeature(New LandXMLPlanFeaturesPlanFeature("CURB1") With {.desc = "Curb" & vbTab & "Edge"})
        doc.AddFeatures(features)

        Dim copy As LandXML = CType(doc.Clone(), LandXML)

        Assert.NotSame(doc, copy)
        Assert.NotSame(group, copy.CgPoints(0))
        Assert.Equal({"1.2", "Control", "1 2 3"}, {copy.version, copy.CgPoints(0).name, copy.CgPoints(0).CgPoint(0).Value})
        ' A Write then Read round trip drops these flags (see WriteThenRead_DropsTheRuntimeFlags),
        ' but Clone must keep them.
        Assert.True(copy.CgPoints(0).isLocked)
        Assert.True(copy.CgPoints(0).isSource)
        Assert.Equal("points", copy.CgPoints(0).GroupType)
        Assert.True(copy.PlanFeatures(0).isLocked)
        Assert.Equal("features", copy.PlanFeatures(0).GroupType)
        Dim feature As LandXMLPlanFeaturesPlanFeature = copy.PlanFeatures(0).PlanFeature(0)
        ' desc was set to Curb, a tab, then Edge, so DS gets the text before the tab and CM the
        ' rest.
        Assert.Equal({"Curb", "Edge"}, {feature.DS, feature.CM})

        ' The original is left unchanged only if the nested arrays and point objects were copied
        ' rather than shared with the clone.
        copy.CgPoints(0).CgPoint(0).Value = "changed"
        copy.AddPoints(New LandXMLCgPoints)
        Assert.Equal("1 2 3", doc.CgPoints(0).CgPoint(0).Value)
        Assert.Single(doc.CgPoints)
    End Sub

    <Fact>
    Public Sub AddPointsAndAddPoint_GrowFromNoneInOrder()
        Dim doc As New LandXML
        Dim first As New LandXMLCgPoints With {.name = "First"}
        Dim second As New LandXMLCgPoints With {.name = "Second"}
        Assert.Same(first, doc.AddPoints(first))
        Assert.Same(second, doc.AddPoints(second))
        ' ToString on a group is expected to give its name, in the order the groups were added.
        Assert.Equal({"First", "Second"}, doc.CgPoints.Select(Function(group) group.ToString()))

        Dim one As New LandXMLCgPointsCgPoint("1")
        Dim two As New LandXMLCgPointsCgPoint("2")
        Assert.Same(one, first.AddPoint(one))
        Assert.Same(two, first.AddPoint(two))
        Assert.Equal({one, two}, first.CgPoint)

        Dim path As String = System.IO.Path.GetTempFileName()
        doc.Write(path)
        ' The points were built with only a name, so an unset pntRef must not be written as an
        ' attribute.
        Assert.DoesNotContain("pntRef", File.ReadAllText(path))
        ' Read gives the points back in the order AddPoint appended them.
        Assert.Equal({"1", "2"}, LandXML.Read(path).CgPoints(0).CgPoint.Select(Function(point) point.name))
    End Sub

    <Fact>
    Public Sub PlanFeatures_AddedWithChains_AreWrittenAndSplitTheirDesc()
        Dim doc As New LandXML
        Dim features As New LandXMLPlanFeatures With {.name = "Curbs"}
        Assert.Same(features, doc.AddFeatures(features))
        Dim feature As New LandXMLPlanFeaturesPlanFeature("CURB1") With {.desc = "Curb" & vbTab & "Edge of pavement"}
        Assert.Same(feature, features.AddFeature(feature))
        Dim chain As New LandXMLPlanFeaturesPlanFeatureCoordGeomChain With {.Value = "1 2"}
        ' AddCoorGeom appends chains to the feature's CoordGeom, which must be written as a
        ' CoordGeom element and read back in order.
        Assert.Same(chain, feature.AddCoorGeom(chain))
        feature.AddCoorGeom(New LandXMLPlanFeaturesPlanFeatureCoordGeomChain With {.Value = "2 3", .code = "BC"})
        Assert.Equal({"Curb", "Edge of pavement"}, {feature.DS, feature.CM})

        Dim path As String = System.IO.Path.GetTempFileName()
        doc.Write(path)
        Assert.Contains("<CoordGeom>", File.ReadAllText(path))
        Dim back As LandXMLPlanFeaturesPlanFeature = LandXML.Read(path).PlanFeatures(0).PlanFeature(0)
        Assert.Equal({"1 2", "2 3"}, back.CoordGeom.Select(Function(c) c.Value))
        Assert.Equal("BC", back.CoordGeom(1).code)
        Assert.Equal({"Curb", "Edge of pavement"}, {back.DS, back.CM})
    End Sub

    ''' <summary>
    ''' Trace: A, tab, B, tab, C splits only at the first tab, giving DS A and CM B, tab, C. With no
    ''' tab, CM is the empty string, not Nothing. desc must still read back exactly as set.
    ''' </summary>
    <Theory>
    <InlineData("Curb", "Curb", "")>
    <InlineData("A" & vbTab & "B" & vbTab & "C", "A", "B" & vbTab & "C")>
    Public Sub Desc_SplitsIntoDSAndCMAtTheFirstTab(ByVal desc As String, ByVal ds As String, ByVal cm As String)
        Dim feature As New LandXMLPlanFeaturesPlanFeature With {.desc = desc}
        Assert.Equal({ds, cm}, {feature.DS, feature.CM})
        Assert.Equal(desc, feature.desc)
    End Sub
End Class
