''' <summary>
''' The data file of the WsHelpDesk stand-in that the started program reads.
''' </summary>
Public Module StandInData
    Public ReadOnly Property DataFile As String
        Get
            Dim folder As String = AppContext.BaseDirectory
            Do Until IO.Directory.Exists(IO.Path.Combine(folder, "stubs"))
                folder = IO.Path.GetDirectoryName(folder.TrimEnd(IO.Path.DirectorySeparatorChar))
            Loop
            Return IO.Path.Combine(folder, "stubs", "WsHelpDesk", "bin", "WsHelpDesk.xml")
        End Get
    End Property

    Public Sub SetIfscSearch(ByVal required As Boolean)
        Dim data As XDocument = XDocument.Load(DataFile)
        data.Descendants("Feature").Single(Function(f) f.@Name = "IFSC_SEARCH_REQUIRED").@Value = If(required, "1", "0")
        data.Save(DataFile)
    End Sub

    ''' <summary>
    ''' The stored request whose id the page's message gives.
    ''' </summary>
    Public Function SavedRequest(ByVal message As String) As XElement
        Dim requestId As String = Regex.Match(message, "Request ID is \[ (\d+) \]").Groups(1).Value
        Return XDocument.Load(DataFile).Descendants("Request").Single(Function(r) r.@RequestId = requestId)
    End Function

    ''' <summary>
    ''' An amount no earlier run has used, so that a request is not taken for a repeat.
    ''' </summary>
    Public Function NewAmount() As String
        Return (DateTime.UtcNow.Ticks \ TimeSpan.TicksPerMillisecond Mod 100000000).ToString()
    End Function
End Module
