' Holds a recording's logger settings (run duration, repeat count, recorded input events and
' e-mail recipients) and moves them to and from an XML file with XmlSerializer. LoadConfig builds
' an instance, callers edit it through the add, delete and reset methods or the array properties,
' and SaveConfig writes it back. Both default to LoggerConfig.xml in the Tests folder named by
' LoggingMain.gRecordingName under the application base directory, so that name must be set before
' either call. Saving first moves any existing file into an ArchivedBackups subfolder.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' The XmlInclude list lets the serializer write and read the derived entry types held in
''' EventEntries; an entry of an unlisted type makes serialization throw.
''' </summary>
<Serializable(), XmlInclude(GetType(LoggingMainEventEntry)), XmlInclude(GetType(LoggingMouseEventEntry)), XmlInclude(GetType(LoggingMouseWheelEventEntry)), XmlInclude(GetType(LoggingKeyboardEventEntry)), XmlInclude(GetType(LoggingScreenshotEventEntry)), XmlInclude(GetType(Location))>
Public Class LoggerConfig
    Private m_EventEntriesList As List(Of LoggingMainEventEntry) = New List(Of LoggingMainEventEntry)
    Private m_EmailTo As List(Of String) = New List(Of String)


    Public Shared stopw As New Stopwatch
    Public Shared logtime As String

    Public Sub New()
        DurationInMinutes = 0
        Repeats = 0
    End Sub
    Public Property DurationInMinutes As Long
    Public Property Repeats As Integer

    ''' <summary>
    ''' The getter hands out a new array, so editing it leaves the list unchanged; the setter
    ''' replaces the whole list, which is how XmlSerializer restores entries on load.
    ''' </summary>
    Public Property EventEntries As LoggingMainEventEntry()
        Get
            Return m_EventEntriesList.ToArray
        End Get
        Set(value As LoggingMainEventEntry())
            m_EventEntriesList.Clear()
            m_EventEntriesList.AddRange(value)
        End Set
    End Property

    Public Property EmailTo As String()
        Get
            Return m_EmailTo.ToArray
        End Get
        Set(value As String())
            m_EmailTo.Clear()
            m_EmailTo.AddRange(value)
        End Set
    End Property

    Public Sub ResetEventEntriesList()
        m_EventEntriesList = New List(Of LoggingMainEventEntry)
    End Sub

    Public Sub ResetEmailEntriesList()
        m_EmailTo = New List(Of String)
    End Sub
    ''' <summary>
    ''' A missing file yields a default instance with zero duration and repeats and empty lists, and
    ''' any exception, such as malformed XML, is swallowed and gives the same default.
    ''' </summary>
    Public Shared Function LoadConfig(Optional path As String = "") As LoggerConfig
        Try
            If path = "" Then
                Dim _filename = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "LoggerConfig.xml")
                Dim Config As New LoggerConfig
                If System.IO.File.Exists(_filename) Then
                    Using _fstream As New System.IO.FileStream(_filename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Dim _xmlSerializer As XmlSerializer = New XmlSerializer(GetType(LoggerConfig))
                        Config = CType(_xmlSerializer.Deserialize(_fstream), LoggerConfig)
                    End Using
                End If
                LoadConfig = Config
            Else
                Dim Config As New LoggerConfig
                If System.IO.File.Exists(path) Then
                    Using _fstream As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Dim _xmlSerializer As XmlSerializer = New XmlSerializer(GetType(LoggerConfig))
                        Config = CType(_xmlSerializer.Deserialize(_fstream), LoggerConfig)
                    End Using
                End If
                LoadConfig = Config
            End If
        Catch ex As Exception
            LoadConfig = New LoggerConfig
        End Try
    End Function

    ''' <summary>
    ''' Always writes to the default path, even when the instance was loaded from a custom path;
    ''' errors appear in a message box instead of reaching the caller.
    ''' </summary>
    Public Sub SaveConfig()
        Try
            Dim _filename = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "LoggerConfig.xml")
            If System.IO.File.Exists(_filename) Then
                If Not System.IO.Directory.Exists(IO.Path.GetDirectoryName(_filename) + "\ArchivedBackups") Then System.IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(_filename) + "\ArchivedBackups")
                ' The backup is named LoggerConfig plus a yyyyMMddHHmmss stamp plus .xml, so a
                ' second save within the same second replaces that second's backup.
                Dim _backup = IO.Path.GetDirectoryName(_filename) + "\ArchivedBackups\" + IO.Path.GetFileNameWithoutExtension(_filename) + Now.ToString("yyyyMMddHHmmss") + IO.Path.GetExtension(_filename)
                ' File.Move throws when its target exists, hence the delete.
                If System.IO.File.Exists(_backup) Then System.IO.File.Delete(_backup)
                System.IO.File.Move(_filename, _backup)
            End If
            ' Any old file was just moved away, so OpenOrCreate starts from an empty file here.
            Using _fstream As New System.IO.FileStream(_filename, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.ReadWrite)
                Dim _xmlSerializer As XmlSerializer = New XmlSerializer(GetType(LoggerConfig))
                _xmlSerializer.Serialize(_fstream, Me)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error beim Speichern der Konfiguration")
        End Try
    End Sub

    Public Sub AddEmail(Email As String)
        m_EmailTo.Add(Email)
    End Sub

    ''' <summary>
    ''' List.Remove drops only the first matching address and ignores a missing one, so each
    ''' duplicate needs its own call.
    ''' </summary>
    Public Sub DeleteEmail(Email As String)
        m_EmailTo.Remove(Email)
    End Sub

    Public Sub AddEvent(entry As LoggingMainEventEntry)
        m_EventEntriesList.Add(entry)
    End Sub

    ''' <summary>
    ''' Removes only the first entry that Equals matches.
    ''' </summary>
    Public Sub DeleteEvent(entry As LoggingMainEventEntry)
        m_EventEntriesList.Remove(entry)
    End Sub

End Class
