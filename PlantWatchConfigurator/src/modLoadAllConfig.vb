Option Strict Off
Option Explicit On

Module modLoadAllConfig

    ''' <summary>
    ''' Loads the configuration at start-up. pwsystem.txt holds the password on its first line,
    ''' then each value under its marker line (PlantwatchApplicationVersion:, StartupDelay:,
    ''' DoNotReadSecurityDongle:), as the save writes it; the version picks the loader for the
    ''' rest of the files. With no configuration yet, the program starts on the default one.
    ''' </summary>
    Public Sub LoadAllConfig()
        Dim systemFile As String = "c:\PlantWatchConfig\pwsystem.txt"

        If Dir(systemFile) = "" Then
            AddDefaultConfiguration()
            Exit Sub
        End If

        Dim file As New System.IO.StreamReader(systemFile)
        Dim line As String
        strPWPassword = file.ReadLine
        line = file.ReadLine
        Do While line IsNot Nothing
            Select Case line
                Case "PlantwatchApplicationVersion:"
                    strPWDataSetVersion = Trim(file.ReadLine)
                Case "StartupDelay:"
                    intStartupDelay = Val(file.ReadLine)
                Case "DoNotReadSecurityDongle:"
                    strDoNotReadSecurityDongle = file.ReadLine
            End Select
            line = file.ReadLine
        Loop
        file.Close()

        If Not LoadConfigurationOfVersion(strPWDataSetVersion) Then
            MsgBox("Configuration files of version " & strPWDataSetVersion & " cannot be read.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>Runs the loader of the configuration files' version; False when there is none.</summary>
    Public Function LoadConfigurationOfVersion(ByVal version As String) As Boolean
        Select Case version
            Case "363"
                LoadAllConfig_ForVersion363ofConfiguration()
            Case "361"
                LoadAllConfig_ForVersion361ofConfiguration()
            Case "360"
                LoadAllConfig_ForVersion360ofConfiguration()
            Case "359"
                LoadAllConfig_ForVersion359ofConfiguration()
            Case "358"
                LoadAllConfig_ForVersion358ofConfiguration()
            Case "357"
                LoadAllConfig_ForVersion357ofConfiguration()
            Case "356"
                LoadAllConfig_ForVersion356ofConfiguration()
            Case "355"
                LoadAllConfig_ForVersion355ofConfiguration()
            Case "354"
                LoadAllConfig_ForVersion354ofConfiguration()
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' True when the chart just read in at chartIndex has the name of a chart read before it;
    ''' the loaders then drop it.
    ''' </summary>
    Public Function CheckForDuplicateLogicChartOnLoad(ByVal chartIndex As Integer, ByVal chartName As String) As Boolean
        For k As Integer = 1 To chartIndex - 1
            If strLogicName(k) = chartName Then Return True
        Next
        Return False
    End Function

End Module
