' Temporary files for the tests.
Module TestFiles

    ''' <summary>
    ''' Each call writes a new temp file and returns its path; the file is not deleted.
    ''' </summary>
    Function Save(ByVal xml As String) As String
        Dim path As String = System.IO.Path.GetTempFileName()
        File.WriteAllText(path, xml)
        Return path
    End Function

    ''' <summary>
    ''' Only what Write puts in the file survives.
    ''' </summary>
    Function WriteAndRead(ByVal doc As LandXML) As LandXML
        Dim path As String = System.IO.Path.GetTempFileName()
        doc.Write(path)
        Return LandXML.Read(path)
    End Function
End Module
