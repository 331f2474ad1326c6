Namespace My

    ''' <summary>
    ''' Stand-in for one member of Mono's Visual Basic runtime, compiled into the editor (001):
    ''' .NET Framework's My.Computer.Network.DownloadFile creates a missing destination folder,
    ''' Mono's throws DirectoryNotFoundException. My.Computer.Network here creates the folder, then
    ''' hands on to the runtime's DownloadFile.
    ''' </summary>
    Partial Friend Class MyComputer
        Private ReadOnly _network As New FolderCreatingNetwork

        Public Shadows ReadOnly Property Network As FolderCreatingNetwork
            Get
                Return _network
            End Get
        End Property
    End Class

    Friend Class FolderCreatingNetwork
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(address As String, destinationFileName As String)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(destinationFileName))
            MyBase.DownloadFile(address, destinationFileName)
        End Sub
    End Class
End Namespace
