''' <summary>
''' Writes an object to an XML file and reads one back with XmlSerializer, taking the serializer's
''' type from the runtime type of the object passed in.
''' </summary>
Module ModSerializer
    Public Sub SaveXmlData(ByVal Path As String, ByVal Objet As Object)
        Dim typ As Type = Objet.GetType()
        Dim serializer As New Xml.Serialization.XmlSerializer(typ)
        Dim infoPath As New IO.FileInfo(Path)

        If Not infoPath.Directory.Exists Then
            IO.Directory.CreateDirectory(infoPath.DirectoryName)
        End If


        ' FileMode.Create overwrites any existing file at Path.
        Using fileStream As New IO.FileStream(Path, IO.FileMode.Create, IO.FileAccess.Write)
            serializer.Serialize(fileStream, Objet)
            fileStream.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Objet only supplies the type; the caller casts the new object that is returned.
    ''' </summary>
    Public Function LoadXmlData(ByVal path As String, ByVal Objet As Object) As Object
        Dim typ As Type = Objet.GetType()
        Dim serializer As New Xml.Serialization.XmlSerializer(typ)


        Using fileStream As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read)
            Objet = serializer.Deserialize(fileStream)
            fileStream.Close()
        End Using

        Return Objet

    End Function

End Module
