Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization

''' <summary>
''' Messages between client and server, in binary and in XML.
''' </summary>
Public Class MessageTests

    ''' <summary>
    ''' Serialize leaves the stream at its end, so Position goes back to 0 before the same formatter
    ''' reads the message back.
    ''' </summary>
    Private Shared Function RoundTrip(ByVal message As MessageClass) As MessageClass
        Dim formatter As New BinaryFormatter
        Using stream As New MemoryStream
            formatter.Serialize(stream, message)
            stream.Position = 0
            Return formatter.Deserialize(stream)
        End Using
    End Function

    ''' <summary>
    ''' SetId gives the message a new Id and returns it, and two messages get different ids. The job
    ''' survives a binary and an XML round trip with its name and task Id. In binary, the event
    ''' trigger still has its FileEvent part.
    ''' </summary>
    <Fact>
    Public Sub MessageWithAJob_RoundTripsInBinaryAndXml()
        Dim job As New JobClass With {.Name = "Backup"}
        job.Tasks.Add(job.NewTask(TaskClass.TaskT.Execute))
        job.Triggers.Add(job.NewTrigger(TriggerClass.TriggerT.EventType))
        Dim message As New MessageClass With {.MessageType = MessageClass.MType.Job, .Job = job}
        Dim id = message.SetId
        Assert.Equal(id, message.Id)
        Assert.NotEqual(id, New MessageClass().SetId)

        Dim back = RoundTrip(message)
        Assert.Equal({id, "Backup", job.Tasks(0).Id}, {back.Id, back.Job.Name, back.Job.Tasks(0).Id})
        Assert.Equal(MessageClass.MType.Job, back.MessageType)
        Assert.NotNull(back.Job.Triggers(0).TEvent.FileEvent)

        Dim serializer As New XmlSerializer(GetType(MessageClass))
        Dim text As New StringWriter
        serializer.Serialize(text, message)
        back = serializer.Deserialize(New StringReader(text.ToString))
        Assert.Equal({id, "Backup", job.Tasks(0).Id}, {back.Id, back.Job.Name, back.Job.Tasks(0).Id})
    End Sub

    ''' <summary>
    ''' Each payload is put in the public field named by its key, the only set field of that
    ''' message. After a binary round trip, that field holds an object of the same class. Then three
    ''' payloads travel together and keep their contents, the user's Name bytes included.
    ''' </summary>
    <Fact>
    Public Sub MessageWithEachPayload_RoundTripsInBinary()
        Dim user As New SecUserClass With {.Name = {1}}
        Dim payloads As New Dictionary(Of String, Object) From {
            {"LoginResult", New LoginResultClass With {.CurrentUser = user}},
            {"MessageBox", New MessageBoxClass With {.Message = "hello"}},
            {"NetworkDrive", New NetworkDriveClass With {.Drive = "Z:"}},
            {"NetworkDriveDelete", New NetworkDriveDeleteClass With {.Id = "d"}},
            {"NetworkCredential", New NetworkCredentialClass With {.Domain = {3}}},
            {"ServerSettings", New ServerSettingsClass With {.ServerPort = 16444}},
            {"TestEmail", New TestEmailClass With {.SMTPHost = "localhost"}}}
        For Each payload In payloads
            Dim message As New MessageClass
            ' A key with no matching public field gives Nothing here, and SetValue on it throws
            ' NullReferenceException.
            Dim field = GetType(MessageClass).GetField(payload.Key)
            field.SetValue(message, payload.Value)
            Dim back = field.GetValue(RoundTrip(message))
            Assert.IsType(payload.Value.GetType, back)
        Next
        Dim roundTripped As MessageClass = RoundTrip(New MessageClass With {.MessageBox = payloads("MessageBox"), .LoginResult = payloads("LoginResult"), .TestEmail = payloads("TestEmail")})
        Assert.Equal("hello", roundTripped.MessageBox.Message)
        Assert.Equal({CByte(1)}, roundTripped.LoginResult.CurrentUser.Name)
        Assert.Equal("localhost", roundTripped.TestEmail.SMTPHost)
    End Sub
End Class
