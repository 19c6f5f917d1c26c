''' <summary>
''' Checks pipe networks. The Add helpers must return their argument and nest structures, inverts
''' and pipes under a network. Writing must emit default values that the test never set. A file that
''' leaves those attributes out must still read back with them filled in. Each test looks at the raw
''' text or the object tree that Read returns.
''' </summary>
Public Class PipeNetworkTests

    <Fact>
    Public Sub PipeNetwork_BuiltWithTheAddHelpers_IsWrittenWithItsDefaults()
        Dim doc As New LandXML
        Dim networks As New LandXMLPipeNetworks With {.name = "Storm"}
        Assert.Same(networks, doc.AddPipeNetworks(networks))
        Dim network As New LandXMLPipeNetworksPipeNetwork With {.name = "Storm 1"}
        Assert.Same(network, networks.AddPipeNetwork(network))
        Dim structs As New LandXMLPipeNetworksPipeNetworkStructs
        Assert.Same(structs, network.AddStructs(structs))
        Dim manhole As New LandXMLPipeNetworksPipeNetworkStructsStruct With {.name = "MH1", .Center = "10 20"}
        Assert.Same(manhole, structs.AddStruct(manhole))
        structs.AddStruct(New LandXMLPipeNetworksPipeNetworkStructsStruct With {.name = "MH2"})
        Dim invert As New LandXMLPipeNetworksPipeNetworkStructsStructInvert With {.elev = "95.5", .refPipe = "P1"}
        Assert.Same(invert, manhole.AddInvert(invert))
        Dim pipes As New LandXMLPipeNetworksPipeNetworkPipes
        Assert.Same(pipes, network.AddPipes(pipes))
        Dim pipe As New LandXMLPipeNetworksPipeNetworkPipesPipe With {.name = "P1", .refStart = "MH1", .refEnd = "MH2"}
        Assert.Same(pipe, pipes.AddPipe(pipe))

        Dim path As String = System.IO.Path.GetTempFileName()
        doc.Write(path)
        Dim text As String = File.ReadAllText(path)
        ' None of these values was set above, so each must come from a default. These are the pipe
        ' network type other, the invert flow direction both, a diameter of *, the structure desc
        ' Null Structure, and an empty Feature element.
        For Each expected In {"pipeNetType=""other""", "flowDir=""both""", "diameter=""*""", "desc=""Null Structure""", "<Feature />"}
            Assert.Contains(expected, text)
        Next

        Dim back As LandXMLPipeNetworksPipeNetwork = LandXML.Read(path).PipeNetworks(0).PipeNetwork(0)
        Assert.Equal({"MH1", "MH2"}, back.Structs(0).Struct.Select(Function(s) s.name))
        ' Read must keep the structure order and every value that was set through the helpers.
        Assert.Equal({"10 20", "95.5", "P1"}, {back.Structs(0).Struct(0).Center, back.Structs(0).Struct(0).Invert(0).elev, back.Structs(0).Struct(0).Invert(0).refPipe})
        Assert.Equal({"P1", "MH1", "MH2"}, {back.Pipes(0).Pipe(0).name, back.Pipes(0).Pipe(0).refStart, back.Pipes(0).Pipe(0).refEnd})
    End Sub

    <Fact>
    Public Sub Read_FileThatOmitsTheDefaults_GetsThem()
        ' The input gives only names, an elev and an empty CircPipe; every value asserted below
        ' except those must be supplied during the read.
        Dim network As LandXMLPipeNetworksPipeNetwork = LandXML.Read(Save(
            "<LandXML><PipeNetworks><PipeNetwork name=""N"">" &
            "<Structs><Struct name=""MH1""><Invert elev=""1"" /></Struct></Structs>" &
            "<Pipes><Pipe name=""P1""><CircPipe /></Pipe></Pipes>" &
            "</PipeNetwork></PipeNetworks></LandXML>")).PipeNetworks(0).PipeNetwork(0)

        Assert.Equal("other", network.pipeNetType)
        ' Feature is absent from the input, yet it must be a non-null object after Read.
        Assert.NotNull(network.Feature)
        Assert.Equal("Null Structure", network.Structs(0).Struct(0).desc)
        Assert.Equal("both", network.Structs(0).Struct(0).Invert(0).flowDir)
        Assert.Equal("*", network.Pipes(0).Pipe(0).CircPipe.diameter)
    End Sub
End Class
