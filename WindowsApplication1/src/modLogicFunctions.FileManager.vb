' Runs one file-system step for a logic chart cell, with every setting read from arrays indexed by
' chart and cell. ExecuteFileManager first builds a source path and a destination path. Each path
' joins a prefix, a name and an optional suffix, and each part comes from a constant, a runtime
' variable or the passed device value. It then runs the branch whose operator string matches
' exactly, and that branch writes Pass, Fail or, for array listings, a file count to the cell's
' status variable through SetVarRunTimeValue. A summary of operator, paths, result and filename
' then goes to the cell's tracking slot and to both logs.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Module modLogicFunctions
    ''' <summary>
    ''' DeviceValue is read only when a Source or Dest type is "Device". ChartIndex and CellIndex
    ''' pick the cell whose configuration arrays drive every step, so both must lie within those
    ''' arrays' bounds.
    ''' </summary>
    Public Sub ExecuteFileManager(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)


        Dim intStartIndex As Integer
        Dim temparray() As String
        ' Starts empty and is assigned only by the Dir loops, so the summary's Filename line is
        ' blank for every other operator.
        Dim strFileName As String = ""
        Dim strSearchPattern As String = ""
        Dim intFileCount As Integer
        Dim resultVariableName, strLookupName As String
        Dim resultVariableIndex As Integer
        Dim strSourcePrefix As String = ""
        Dim strSource As String = ""
        Dim strSourceSuffix As String = ""
        Dim strSourcePath As String = ""
        Dim strDestPrefix As String = ""
        Dim strDest As String = ""
        Dim strDestSuffix As String = ""
        Dim strDestPath As String = ""
        Dim strResult As String = ""
        Dim strStatus As String = ""
        Dim strComment As String = ""

        ' The shared counter goes up on every call, before any file work, and its text form is
        ' kept in strStackTimeOnStack.
        intDebugCount = intDebugCount + 1
        strStackTimeOnStack = intDebugCount.ToString

        Dim intDirFileCount As Integer
        ' Stays "****" when the operator matches no branch, for example a misspelled name. In that
        ' case no status variable is written at all.
        Dim strLogResult As String = "****"

        If ChartIndex = 3 And CellIndex = 13 Then
            intStartIndex = intStartIndex
        End If

        ' A part is filled only when its type is exactly "Constant" or "Variable", and the source
        ' name may also be "Device". Any other type leaves the part empty, and prefixes and
        ' suffixes have no Device option.
        If strLogicCell_FileManager_SourcePrefix_Type(ChartIndex, CellIndex) = "Constant" Then strSourcePrefix = strLogicCell_FileManager_SourcePrefix(ChartIndex, CellIndex)
        If strLogicCell_FileManager_SourcePrefix_Type(ChartIndex, CellIndex) = "Variable" Then strSourcePrefix = GetVarRunTimeValue(strLogicCell_FileManager_SourcePrefix(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
        If strLogicCell_FileManager_Source_Type(ChartIndex, CellIndex) = "Constant" Then strSource = strLogicCell_FileManager_Source(ChartIndex, CellIndex)
        If strLogicCell_FileManager_Source_Type(ChartIndex, CellIndex) = "Device" Then strSource = DeviceValue
        If strLogicCell_FileManager_Source_Type(ChartIndex, CellIndex) = "Variable" Then strSource = GetVarRunTimeValue(strLogicCell_FileManager_Source(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
        If strLogicCell_FileManager_SourceSuffix_Type(ChartIndex, CellIndex) = "Constant" Then strSourceSuffix = strLogicCell_FileManager_SourceSuffix(ChartIndex, CellIndex)
        If strLogicCell_FileManager_SourceSuffix_Type(ChartIndex, CellIndex) = "Variable" Then strSourceSuffix = GetVarRunTimeValue(strLogicCell_FileManager_SourceSuffix(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
        ' The dot is added only for a non-empty suffix. Prefix "C:\Data\", source "log" and suffix
        ' "txt" give "C:\Data\log.txt", while an empty suffix gives "C:\Data\log". No separator is
        ' inserted, so the prefix must end with its own backslash.
        If strSourceSuffix = "" Then
            strSourcePath = strSourcePrefix & strSource
        Else
            strSourcePath = strSourcePrefix & strSource & "." & strSourceSuffix
        End If

        ' The destination follows the same rules and is built even for operators that use only the
        ' source, so it always shows in the summary.
        If strLogicCell_FileManager_DestPrefix_Type(ChartIndex, CellIndex) = "Constant" Then strDestPrefix = strLogicCell_FileManager_DestPrefix(ChartIndex, CellIndex)
        If strLogicCell_FileManager_DestPrefix_Type(ChartIndex, CellIndex) = "Variable" Then strDestPrefix = GetVarRunTimeValue(strLogicCell_FileManager_DestPrefix(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
        If strLogicCell_FileManager_Dest_Type(ChartIndex, CellIndex) = "Constant" Then strDest = strLogicCell_FileManager_Dest(ChartIndex, CellIndex)
        If strLogicCell_FileManager_Dest_Type(ChartIndex, CellIndex) = "Device" Then strDest = DeviceValue
        If strLogicCell_FileManager_Dest_Type(ChartIndex, CellIndex) = "Variable" Then strDest = GetVarRunTimeValue(strLogicCell_FileManager_Dest(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
        If strLogicCell_FileManager_DestSuffix_Type(ChartIndex, CellIndex) = "Constant" Then strDestSuffix = strLogicCell_FileManager_DestSuffix(ChartIndex, CellIndex)
        If strLogicCell_FileManager_DestSuffix_Type(ChartIndex, CellIndex) = "Variable" Then strDestSuffix = GetVarRunTimeValue(strLogicCell_FileManager_DestSuffix(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
        If strDestSuffix = "" Then
            strDestPath = strDestPrefix & strDest
        Else
            strDestPath = strDestPrefix & strDest & "." & strDestSuffix
        End If

        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "Dir" Then
            ' Only the first match is stored. If nothing matches, the result variable keeps its
            ' old value and the status is Fail.
            If strLogicCell_FileManager_ResultVariable_Type(ChartIndex, CellIndex) = "Variable" Then
                Try
                    strSearchPattern = strLogicCell_FileManager_DirSearchPattern(ChartIndex, CellIndex)
                    ' GetFiles throws when the directory is missing or the pattern is invalid, and
                    ' the Catch turns that into Fail. The returned entries are full paths built on
                    ' strSourcePath, and the platform does not guarantee their order.
                    temparray = Directory.GetFiles(strSourcePath, strSearchPattern)
                    For Each strFileName In temparray
                        Console.WriteLine(strFileName)
                        SetVarRunTimeValue(strLogicCell_FileManager_ResultVariable(ChartIndex, CellIndex), strFileName, ChartIndex, CellIndex, "")
                        Exit For
                    Next
                    If temparray.Length > 0 Then
                        SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                        strLogResult = "Pass"
                    Else
                        SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                        strLogResult = "Fail"
                    End If
                Catch ex As Exception
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                    strLogResult = "Fail"
                End Try
            End If
            ' Array mode writes the matches into numbered variables named after the result
            ' variable, one file per slot.
            If strLogicCell_FileManager_ResultVariable_Type(ChartIndex, CellIndex) = "Array" Then
                Try
                    strSearchPattern = strLogicCell_FileManager_DirSearchPattern(ChartIndex, CellIndex)
                    temparray = Directory.GetFiles(strSourcePath, strSearchPattern)
                    ' The base name comes from strVarName, indexed by the cell's result variable
                    ' setting. Slot names are formed from it below.
                    resultVariableName = strVarName(strLogicCell_FileManager_ResultVariable(ChartIndex, CellIndex))
                    intStartIndex = strLogicCell_FileManager_ResultVariable_ArrayStartIndex(ChartIndex, CellIndex)
                    ' intFileCount is the last slot index to fill. Start 1 with length 5 gives 5,
                    ' and start 3 with length 4 gives 6. A non-numeric length makes CInt throw,
                    ' which ends in Fail.
                    intFileCount = intStartIndex - 1 + CInt(strLogicCell_FileManager_ResultVariable_ArrayLength(ChartIndex, CellIndex))
                    For Each strFileName In temparray
                        ' Writing stops once the counter passes the bound, even if more
                        ' files were found.
                        If intStartIndex > intFileCount Then Exit For
                        ' A base of "Files" at index 2 looks up "Files_2".
                        strLookupName = resultVariableName & "_" & intStartIndex.ToString
                        ' A result above zero means the variable exists. A missing slot is logged
                        ' and skipped, but the index still advances, so later files keep their
                        ' slot numbers.
                        resultVariableIndex = CheckVariableIndex(strLookupName)
                        If resultVariableIndex > 0 Then
                            SetVarRunTimeValue(resultVariableIndex, strFileName, ChartIndex, CellIndex, "")
                        Else
                            strComment = "Failed to find variable " & strLookupName & "for result array variable"
                            LogRecord("Error", "ExecuteActionFileManager", strComment)
                        End If
                        intStartIndex = intStartIndex + 1
                    Next
                    ' Clears slots left over when fewer files were found than the length allows,
                    ' so names from an earlier run do not linger. With start 1, length 5 and 3
                    ' files, Files_4 and Files_5 become "".
                    While intStartIndex <= intFileCount
                        strLookupName = resultVariableName & "_" & intStartIndex.ToString
                        resultVariableIndex = CheckVariableIndex(strLookupName)
                        SetVarRunTimeValue(resultVariableIndex, "", ChartIndex, CellIndex, "")
                        intStartIndex = intStartIndex + 1
                    End While
                    ' The status gets the total number of matches, not the number written. With 8
                    ' files and length 5, only slots 1 to 5 are filled but the status is "8", and
                    ' zero matches give "0" rather than Fail.
                    resultVariableIndex = strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex)
                    SetVarRunTimeValue(resultVariableIndex, temparray.Length.ToString, ChartIndex, CellIndex, "")
                    strLogResult = temparray.Length.ToString & " Files Found"
                Catch ex As Exception
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                    strLogResult = "Fail"
                End Try
            End If
        End If

        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "Copy" Then
            ' The trace is written before the attempt, so the paths are logged even when the copy
            ' throws.
            LogRecord("Trace", "modLogicFunctions-ExecuteFileManager-Copy ", strSourcePath & ", " & strDestPath)
            Try
                ' Overwrite is True, so an existing destination file is replaced. A missing source
                ' or destination folder throws and yields Fail.
                File.Copy(strSourcePath, strDestPath, True)
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                strLogResult = "Pass"
                strComment = "Source path=" & strSourcePath & ",Destination path=" & strDestPath & ",Status=Pass"
                ' This detail entry and the tracking slot set just below are replaced by the
                ' summary written at the end of the method.
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "FileManager", strComment)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strComment
                LogRecord("Trace", "modLogicFunctions-ExecuteFileManager-Copy ", "Passed")
            Catch ex As Exception
                LogRecord("Trace", "modLogicFunctions-ExecuteFileManager-Copy ", String.Format("Error: {0}", ex.Message))
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If
        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "Rename" Then
            Try
                ' Rename copies with overwrite and then deletes the source. If the delete throws
                ' after the copy, the destination already exists, the source remains and the
                ' status is Fail.
                File.Copy(strSourcePath, strDestPath, True)
                File.Delete(strSourcePath)
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                strLogResult = "Pass"
            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If
        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "Delete" Then
            Try
                ' File.Delete does not throw for a missing file, so this check is what turns a
                ' missing file into Fail.
                If File.Exists(strSourcePath) Then
                    File.Delete(strSourcePath)
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                    strLogResult = "Pass"
                Else
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                    strLogResult = "Fail"
                End If
            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If
        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "DeleteDir" Then
            Try
                If Directory.Exists(strSourcePath) Then
                    ' Kill with "*.*" removes the top-level files, and Kill raises an error when
                    ' nothing matches, hence the count guard. Directory.Delete with True then
                    ' removes everything left, including subdirectories.
                    intDirFileCount = Directory.GetFiles(strSourcePath).Count
                    If intDirFileCount > 0 Then Kill(strSourcePath & "\" & "*.*")
                    Directory.Delete(strSourcePath, True)
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                    strLogResult = "Pass"
                Else
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                    strLogResult = "Fail"
                End If
            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If
        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "Move" Then
            Try
                ' The two-argument File.Move throws when the destination already exists, which
                ' gives Fail. This differs from Rename, which overwrites.
                File.Move(strSourcePath, strDestPath)
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                strLogResult = "Pass"
            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If

        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "CheckForExistance" Then
            Try
                ' File.Exists returns False for a directory path, so a folder gives Fail here.
                ' DirectoryExists covers folders.
                If File.Exists(strSourcePath) Then
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                    strLogResult = "Pass"
                Else
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                    strLogResult = "Fail"
                End If
            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If

        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "DirectoryExists" Then
            Try
                If Directory.Exists(strSourcePath) Then
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                    strLogResult = "Pass"
                Else
                    SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                    strLogResult = "Fail"
                End If
            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If

        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "CreateDirectory" Then
            Try
                ' CreateDirectory also creates missing parent folders and does not fail when the
                ' folder already exists, so an existing path still reports Pass.
                Directory.CreateDirectory(strSourcePath)
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Pass", ChartIndex, CellIndex, "")
                strLogResult = "Pass"
            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If

        If strLogicCell_FileManager_Operator(ChartIndex, CellIndex) = "PrintTextFile" Then
            Try

            Catch ex As Exception
                SetVarRunTimeValue(strLogicCell_FileManager_StatusVariable(ChartIndex, CellIndex), "Fail", ChartIndex, CellIndex, "")
                strLogResult = "Fail"
            End Try
        End If

        ' Filename holds the value the Dir loop last assigned. In Variable mode that is the first
        ' match. In Array mode it is the last file, or the first one past the slot bound when the
        ' loop stopped early.
        strComment = vbCrLf &
                     "Operator = " & strLogicCell_FileManager_Operator(ChartIndex, CellIndex) & vbCrLf &
                     "Source = " & strSourcePath & vbCrLf &
                     "Destination = " & strDestPath & vbCrLf &
                     "Status = " & strLogResult & vbCrLf &
                     "Filename = " & strFileName
        ' Replaces any detail stored earlier for this cell, such as the Copy entry, so after the
        ' call the slot always holds this summary.
        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strComment
        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "FileManager", strComment)

        ' The summary is also sent to LogRecord under the "Error" category on every call, whatever
        ' the outcome.
        LogRecord("Error", "FileManager", strComment)

    End Sub


End Module
