''' <summary>
''' Holds application-wide settings. The Settings field is one shared SettingsPrototype value that
''' the whole project can reach. SMSPrototype declares the same fields (playback flags, folder,
''' station list, volume and window position) as a separate structure type.
''' </summary>
Module modGeneralStructure
    Friend Settings As SettingsPrototype
    Friend Structure SettingsPrototype
        Friend AutoPlay As Boolean
        Friend DisplayEqualizer As Boolean
        Friend KeepOnTop As Boolean
        Friend ActivationForm As Boolean
        Friend SelectedFolder As String
        Friend StationList As String
        Friend Volume As Integer
        Friend XPosition As Integer
        Friend YPosition As Integer
    End Structure
    Friend Structure SMSPrototype
        Friend AutoPlay As Boolean
        Friend DisplayEqualizer As Boolean
        Friend KeepOnTop As Boolean
        Friend ActivationForm As Boolean
        Friend SelectedFolder As String
        Friend StationList As String
        Friend Volume As Integer
        Friend XPosition As Integer
        Friend YPosition As Integer
    End Structure
End Module
