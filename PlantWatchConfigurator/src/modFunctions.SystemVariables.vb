' Keeps a table of variables in three parallel arrays, strVarName, strVarDescription and
' strVarType, indexed from 1. User variables fill slots 1 to intCurrentNumberOfVars, and system
' variables follow directly after them. AddSystemVariables appends fifteen fixed system entries
' and records their count in intCurrentNumberOfSystemVars. GetVariableIndex then searches the
' combined range by name. AddSystemVariables positions its entries from intCurrentNumberOfVars, so
' call it only once that count is settled.
Option Strict Off
Option Explicit On

Partial Module modFunctions
    Function GetVariableIndex(ByVal VariableName As String) As Integer
        ' ################################################################################
        ' Purpose
        '   Finds the position of a variable in the variable arrays
        '
        ' Inputs
        '   VariableName the name of the variable to look for
        '
        ' Returns
        '   The index of the variable if found, 0 otherwise
        ' ################################################################################

        Dim FoundOne As Integer
        ' Holds the slot of the match and is only returned when FoundOne is set.
        Dim VariableIndex As Integer
        Dim ErrorMessage As String
        Dim LoopIndex As Integer

        FoundOne = 0
        ' The message is built before the search so it can show the requested name; the empty-name
        ' branch below replaces it with a message that omits the name.
        ErrorMessage = "Error finding a Variable's Name [*" & VariableName & "*], Description and Type."

        ' Running through all the variables is expenseive
        If (intCurrentNumberOfVars + intCurrentNumberOfSystemVars) > 0 Then
            ' An empty name never reaches the scan, so it always takes the not-found path.
            If VariableName <> "" Then
                ' The scan starts at slot 1, so slot 0 is never checked. For example, with 3 user
                ' variables and 15 system variables it checks slots 1 to 18 and finds "Date" at 4.
                For LoopIndex = 1 To (intCurrentNumberOfVars + intCurrentNumberOfSystemVars)
                    ' The loop exits on the first equal name, so if a name appears twice the lower
                    ' slot is returned.
                    If VariableName = strVarName(LoopIndex) Then
                        VariableIndex = LoopIndex
                        FoundOne = 1
                        Exit For
                    End If
                Next LoopIndex
            Else
                ErrorMessage = "Error finding a Variable's Name, Description and Type."
            End If
        End If

        ' When nothing matches, the user sees a message box and the function keeps its default
        ' result of 0. Callers can tell this apart because valid slots start at 1.
        If FoundOne = 0 Then
            MsgBox(ErrorMessage)
        Else
            GetVariableIndex = VariableIndex
        End If
    End Function

    Sub AddSystemVariables()
        ' ##################################################################################################
        ' Purpose 
        '   Adds system variables to list in the setup data dialog.
        ' Inputs
        '   Nothing
        ' Returns
        '   Nothing
        ' ###################################################################################################

        strVarName(intCurrentNumberOfVars + 1) = "Date"
        ' Each entry writes the same slot in all three arrays, at offsets 1 to 15 past the user
        ' variables. The arrays must therefore have room for intCurrentNumberOfVars plus 15. For
        ' example, with 3 user variables "Date" goes to slot 4.
        strVarDescription((intCurrentNumberOfVars + 1)) = "Date formatted like January 12 1998"
        strVarType((intCurrentNumberOfVars + 1)) = "Local"

        strVarName(intCurrentNumberOfVars + 2) = "Year"
        strVarDescription((intCurrentNumberOfVars + 2)) = "Year formatted like 1998"
        strVarType((intCurrentNumberOfVars + 2)) = "Local"

        strVarName(intCurrentNumberOfVars + 3) = "Month"
        strVarDescription((intCurrentNumberOfVars + 3)) = "Month formatted like 1"
        strVarType((intCurrentNumberOfVars + 3)) = "Local"

        strVarName(intCurrentNumberOfVars + 4) = "DayOfMonth"
        strVarDescription((intCurrentNumberOfVars + 4)) = "Day of month formatted like 31"
        strVarType((intCurrentNumberOfVars + 4)) = "Local"

        strVarName(intCurrentNumberOfVars + 5) = "DayOfWeek"
        strVarDescription((intCurrentNumberOfVars + 5)) = "Day Of Week formatted like Monday"
        strVarType((intCurrentNumberOfVars + 5)) = "Local"

        strVarName(intCurrentNumberOfVars + 6) = "Time"
        strVarDescription((intCurrentNumberOfVars + 6)) = "Time formatted like 16:08"
        strVarType((intCurrentNumberOfVars + 6)) = "Local"

        strVarName(intCurrentNumberOfVars + 7) = "Hours"
        strVarDescription((intCurrentNumberOfVars + 7)) = "Hours formatted like 12"
        strVarType((intCurrentNumberOfVars + 7)) = "Local"

        strVarName(intCurrentNumberOfVars + 8) = "Minutes"
        strVarDescription((intCurrentNumberOfVars + 8)) = "Minutes formatted like 12"
        strVarType((intCurrentNumberOfVars + 8)) = "Local"

        strVarName(intCurrentNumberOfVars + 9) = "Seconds"
        strVarDescription((intCurrentNumberOfVars + 9)) = "Seconds formatted like 23"
        strVarType((intCurrentNumberOfVars + 9)) = "Local"

        strVarName(intCurrentNumberOfVars + 10) = "TimeStamp"
        strVarDescription((intCurrentNumberOfVars + 10)) = "Date and time formatted like yyyymmddhhmmss"
        strVarType((intCurrentNumberOfVars + 10)) = "Local"

        strVarName(intCurrentNumberOfVars + 11) = "FormattedTimeStamp"
        strVarDescription((intCurrentNumberOfVars + 11)) = "Date and time formatted like yyyy-mm-dd hh:mm:ss"
        strVarType((intCurrentNumberOfVars + 11)) = "Local"

        strVarName(intCurrentNumberOfVars + 12) = "JulianDayOfYear"
        strVarDescription((intCurrentNumberOfVars + 12)) = "Date and time formatted like "
        strVarType((intCurrentNumberOfVars + 12)) = "Local"

        strVarName(intCurrentNumberOfVars + 13) = "ActiveScreenName"
        strVarDescription((intCurrentNumberOfVars + 13)) = "Name of the screen being displayed to the user"
        strVarType((intCurrentNumberOfVars + 13)) = "Local"

        strVarName(intCurrentNumberOfVars + 14) = "Garbage"
        strVarDescription((intCurrentNumberOfVars + 14)) = "Date and time formatted like "
        strVarType((intCurrentNumberOfVars + 14)) = "Local"

        ' The count set just after this entry must equal the highest offset used here. Adding
        ' another system variable means raising both the offset and that count, or
        ' GetVariableIndex will not search the new slot.
        strVarName(intCurrentNumberOfVars + 15) = "ErrorMessageFromSystem"
        strVarDescription((intCurrentNumberOfVars + 15)) = "Last error message"
        strVarType((intCurrentNumberOfVars + 15)) = "Local"

        ' Set the index to the end of our system variables in the array
        intCurrentNumberOfSystemVars = 15
    End Sub
End Module
