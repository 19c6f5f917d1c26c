' Reads a LandXML file, prints a summary, adds a point group and writes a deep copy.
' Usage: dotnet run --project example -- IN.xml OUT.xml
Module Program

    ''' <summary>
    ''' Gives an empty array when list is Nothing, so the loops and Length calls below work when the
    ''' file has no such element.
    ''' </summary>
    Function Items(Of T)(ByVal list As T()) As T()
        Return If(list, New T() {})
    End Function

    ''' <summary>
    ''' args(0) is the input path and args(1) the output path; fewer than two arguments makes the
    ''' indexing throw IndexOutOfRangeException.
    ''' </summary>
    Sub Main(ByVal args As String())
        Dim doc As LandXML = LandXML.Read(args(0))
        Console.WriteLine("LandXML version " & doc.version)
        For Each group In Items(doc.CgPoints)
            Console.WriteLine("Point group " & group.ToString() & ": " & Items(group.CgPoint).Length & " points")
        Next
        For Each features In Items(doc.PlanFeatures)
            For Each feature In Items(features.PlanFeature)
                Console.WriteLine("Plan feature " & feature.name & ": " & feature.DS & " / " & feature.CM)
            Next
        Next
        For Each networks In Items(doc.PipeNetworks)
            For Each network In Items(networks.PipeNetwork)
                Console.WriteLine("Pipe network " & network.name & " (" & network.pipeNetType & ")")
            Next
        Next
        For Each survey In Items(doc.Survey)
            Console.WriteLine("Survey " & survey.date)
            For Each setup In Items(survey.InstrumentSetup)
                Console.WriteLine("  Setup " & setup.id & " at " & setup.stationName & ": " & Items(setup.RawObservation).Length & " observations")
            Next
        Next

        Dim added As New LandXMLCgPoints With {.name = "Example"}
        ' The point text holds the coordinates as space-separated numbers.
        added.AddPoint(New LandXMLCgPointsCgPoint("EX1") With {.Value = "5050.000 10025.000 100.500"})
        doc.AddPoints(added)
        ' The group is added to doc before cloning, so the written copy includes it; the file is
        ' written from the copy, not from doc.
        Dim copy As LandXML = CType(doc.Clone(), LandXML)
        copy.Write(args(1))
        Console.WriteLine("Wrote " & args(1))
    End Sub
End Module
