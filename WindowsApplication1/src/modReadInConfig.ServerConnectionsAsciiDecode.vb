' Loads the remote-server connection settings from a fixed text file into shared module variables.
' It also decodes strings written as six-character "#nnn#," groups into the characters those
' groups encode. ReadInServerIPandPort depends on the order of lines in the file. When the file is
' absent it turns remote clients off.
Option Strict Off
Option Explicit On

Imports System.IO
Partial Module modReadInConfig
    Public Sub ReadInServerIPandPort()


        Dim inStream As StreamReader
        Dim strLine As String
        Dim strFile As String
        strFile = "c:\plantwatchconfig\pwServerConnections.txt"
        ' When the file is missing, the IP and ports keep their current values. Only the flag is
        ' forced to "no", so MainLoop skips UDP polling.
        If File.Exists(strFile) Then
            inStream = New StreamReader("c:\plantwatchconfig\pwServerConnections.txt")
            ' Lines are read in fixed order: enabled flag, server IP, listening port, sending
            ' port.
            strLine = inStream.ReadLine
            strRemoteClientEnabled = Trim(strLine)
            strLine = inStream.ReadLine
            PlantwatchServerIPAddress = Trim(strLine)
            strLine = inStream.ReadLine
            PlantwatchServerListeningPort = Trim(strLine)
            strLine = inStream.ReadLine
            PlantwatchServerSendingPort = Trim(strLine)
            inStream.Close()
        Else
            LogRecord("Error", "ReadInServerIPandPort", "File c:\plantwatchconfig\pwServerConnections.txt does not exist.")
            strRemoteClientEnabled = "no"
        End If

    End Sub

    Public Function CheckConvertPrefixSuffixFromAscii(Incomming As String) As String
        Dim strTemp2 As String
        Dim StrTemp As String
        Dim strHoldResult As String
        Dim ValueTemp As Integer
        Dim Char1 As String
        Dim Char5 As String
        Dim Char6 As String
        strHoldResult = ""
        Char1 = Mid(Incomming, 1, 1)
        Char5 = Mid(Incomming, 5, 1)
        Char6 = Mid(Incomming, 6, 1)
        StrTemp = Mid(Incomming, 2, 3)
        ' Only the first group is checked here. Input that does not start with a valid group is
        ' returned unchanged.
        If Char1 = "#" And Char5 = "#" And Char6 = "," And IsNumeric(StrTemp) Then
            ValueTemp = CInt(StrTemp)
            If ValueTemp > 0 And ValueTemp < 256 Then
            Else
                Return Incomming
            End If
        Else
            Return Incomming
        End If

        Do Until Len(Incomming) <= 0
            Char1 = Mid(Incomming, 1, 1)
            Char5 = Mid(Incomming, 5, 1)
            Char6 = Mid(Incomming, 6, 1)
            StrTemp = Mid(Incomming, 2, 3)
            If IsNumeric(StrTemp) Then
                ValueTemp = CInt(StrTemp)
            Else
                ValueTemp = -1
            End If
            ' Example: "#072#,#105#," decodes to "Hi". A bad later group ends the loop and returns
            ' only the characters decoded before it.
            If Char1 = "#" And Char5 = "#" And Char6 = "," And ValueTemp > 0 And ValueTemp < 256 Then
                strTemp2 = CStr(Chr(ValueTemp))
                strHoldResult = strHoldResult & strTemp2
                Incomming = Mid(Incomming, 7)
            Else
                LogRecord("Error", "CheckConvertPreffixSuffixFromAscii", "Bad formatting" & Incomming)
                Exit Do
            End If
        Loop
        CheckConvertPrefixSuffixFromAscii = strHoldResult

    End Function


End Module
