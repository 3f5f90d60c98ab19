Imports System.Data.Odbc

''' <summary>
''' The DB browser in the running program (RuntimeStartApp): the sample plus the DB browser
''' database PWDB (pwDBBDatabase.txt) over ODBC to the PostgreSQL database plantwatch on loopback
''' (user and password plantwatch; .ci/run makes them), with the command and status variables
''' DBStart, DBStop, DBStatus and DBError, and the chart Parts, run by Tick1s, whose DB browser
''' cells insert a part (PartNo, Qty), update its qty to NewQty, select it into QtyRead and delete it.
''' </summary>
<Collection("Runtime globals")>
Public Class OutsideDatabaseTests
    Implements IDisposable

    Public Const Odbc As String = "Driver={PostgreSQL Unicode};Server=127.0.0.1;Port=5432;Database=plantwatch;Uid=plantwatch;Pwd=plantwatch"
    Private ReadOnly cfg As String

    Public Sub New()
        Begin()
        RuntimeStartApp.End()
        ' The table, and the SQL Server catalog views sys.schemas and sys.tables that the DB
        ' browser asks for the table's schema (DBBrowser_Rtn_SchemaName)
        Sql("CREATE SCHEMA IF NOT EXISTS sys",
            "CREATE OR REPLACE VIEW sys.schemas AS SELECT nspname::text AS name, oid::int8 AS schema_id FROM pg_namespace",
            "CREATE OR REPLACE VIEW sys.tables AS SELECT c.relname::text AS name, c.relnamespace::int8 AS schema_id FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace WHERE c.relkind = 'r' AND n.nspname NOT IN ('pg_catalog', 'information_schema')",
            "CREATE TABLE IF NOT EXISTS parts (partno varchar(20), qty integer)",
            "DELETE FROM parts")
        cfg = SampleConfig.UseSampleConfig()
        For Each v In {"PartNo", "Qty", "NewQty", "QtyRead", "DBStart", "DBStop", "DBStatus", "DBError"}
            OutsideConfig.Lines(cfg, "pwVariable.txt", True, v, "", "Local", "0", "", "", "", "", "", "", "", "", "")
        Next
        Dim noArrays As String() = {"False", "", "", "", "", "False", ""}
        Dim whereThePart As String() = {"", "partno", "String", "20", "", "= '%PartNo%'"}
        OutsideConfig.Chart(cfg, "Parts",
            Cell("Insert", noArrays, {"PartNo", "partno", "String", "20", "", ""}, {"Qty", "qty", "Numeric", "", "", ""}),
            Cell("Update", noArrays, {"NewQty", "qty", "Numeric", "", "", ""}, whereThePart),
            Cell("Select", noArrays, {"QtyRead", "qty", "Numeric", "", "", ""}, whereThePart),
            Cell("Delete", noArrays, whereThePart))
    End Sub

    Private Shared Function Cell(ByVal command As String, ByVal noArrays As String(), ByVal ParamArray children As String()()) As String()
        Dim lines As New List(Of String) From {"DBBrowser", "PWDB", "plantwatch", "parts", command}
        lines.AddRange(noArrays)
        lines.Add(children.Length.ToString)
        For Each c In children
            lines.AddRange(c)
        Next
        Return lines.ToArray()
    End Function

    Private Sub Start(ByVal connectionString As String, ByVal ParamArray secondDatabase As String())
        OutsideConfig.Lines(cfg, "pwDBBDatabase.txt", False, If(secondDatabase.Length > 0, "2", "1"), "PWDB", "plant database", connectionString, "30", "ODBC", "select 1", "60", "No", "yes", "DBStart", "DBStop", "DBStatus", "DBError")
        If secondDatabase.Length > 0 Then OutsideConfig.Lines(cfg, "pwDBBDatabase.txt", True, secondDatabase)
        OutsideConfig.StartRuntime()
    End Sub

    Public Shared Function Sql(ByVal ParamArray statements As String()) As Object
        Dim result As Object = Nothing
        Using c As New OdbcConnection(Odbc)
            c.Open()
            For Each s In statements
                Using cmd As New OdbcCommand(s, c)
                    result = cmd.ExecuteScalar()
                End Using
            Next
        End Using
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        OutsideConfig.StopRuntime()
    End Sub

    <Fact>
    Public Sub TheDbBrowserCellsInsertUpdateSelectAndDelete()
        Start(Odbc)
        WaitFor(Function() VarValue("DBStatus") = "Connected", 5)
        Assert.Equal("Connected", VarValue("DBStatus"))
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("PartNo"), "P-1", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Qty"), "5", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("NewQty"), "7", 0, 0)
           End Sub)
        WaitFor(Function() VarValue("QtyRead") = "7", 5)
        Assert.Equal("7", VarValue("QtyRead"))
        Assert.True(WaitFor(Function() CLng(Sql("SELECT count(*) FROM parts WHERE partno = 'P-1'")) = 0, 5), "deleted")
    End Sub

    <Fact>
    Public Sub ASecondDatabaseInTheFile_TheFirstStillComesUpConnected()
        Start(Odbc, "PWDB2", "not reachable", "Server=127.0.0.1,1;Connect Timeout=2", "30", "NativeSQL", "select 1", "60", "No", "no", "", "", "", "")
        Assert.True(WaitFor(Function() VarValue("DBStatus") = "Connected", 5))
    End Sub

    ''' <summary>A Delete cell on the second database of the file (the first one not reachable) takes the table's schema from the second.</summary>
    <Fact>
    Public Sub ADeleteOnTheSecondDatabaseTakesTheSchemaFromIt()
        Sql("INSERT INTO parts VALUES ('P-2', 5)")
        Dim deletePart As String() = Cell("Delete", {"False", "", "", "", "", "False", ""}, {"", "partno", "String", "20", "", "= '%PartNo%'"})
        deletePart(1) = "PWDB2"
        OutsideConfig.Chart(cfg, "Gone", deletePart)
        Start(Odbc.Replace("Port=5432", "Port=1"), "PWDB2", "plant database", Odbc, "30", "ODBC", "select 1", "60", "No", "no", "", "", "", "")
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("PartNo"), "P-2", 0, 0))
        Assert.True(WaitFor(Function() CLng(Sql("SELECT count(*) FROM parts WHERE partno = 'P-2'")) = 0, 5), "deleted")
    End Sub

    <Fact>
    Public Sub RefusedConnection_FailsToConnectAndTheCellsDoNotRun()
        Start(Odbc.Replace("Port=5432", "Port=1"))
        WaitFor(Function() VarValue("DBStatus") = "FailedToConnect", 5)
        Assert.Equal("FailedToConnect", VarValue("DBStatus"))
        Assert.True(WaitFor(Function() Ui(Function() MainForm.lblFlashMessage.Text).Contains("Database is not connected"), 5))
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("DBStart"), "1", 0, 0))
        Assert.True(WaitFor(Function() VarValue("DBError").Contains("Connect to ODBC Database for DBBrowser failed"), 5))
        Assert.Equal("FailedToConnect", VarValue("DBStatus"))
    End Sub

    <Fact>
    Public Sub DroppedConnection_TheTestTimerSeesItAndTheCommandVariablesReconnect()
        Start(Odbc)
        WaitFor(Function() VarValue("DBStatus") = "Connected", 5)
        Assert.Equal("Connected", VarValue("DBStatus"))
        RuntimeStartApp.End()
        Sql("SELECT count(pg_terminate_backend(pid)) FROM pg_stat_activity WHERE usename = 'plantwatch' AND pid <> pg_backend_pid()")
        Assert.True(WaitFor(Function() CLng(Sql("SELECT count(*) FROM pg_stat_activity WHERE usename = 'plantwatch' AND pid <> pg_backend_pid()")) = 0, 5))
        Ui(Sub() MainForm.tmrMainLoop.Enabled = True)
        Ui(Sub() MainForm.tmrDBBrowserDatabaseConnectionTest.Interval = 200)   ' a minute in the program
        WaitFor(Function() VarValue("DBStatus") = "Disconnected", 5)
        Assert.Equal("Disconnected", VarValue("DBStatus"))

        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("DBStop"), "1", 0, 0))
        WaitFor(Function() VarValue("DBStatus") = "Stopped", 5)
        Assert.Equal("Stopped", VarValue("DBStatus"))
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("DBStart"), "1", 0, 0))
        WaitFor(Function() VarValue("DBStatus") = "Connected", 5)
        Assert.Equal("Connected", VarValue("DBStatus"))
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("NewQty"), "9", 0, 0))
        WaitFor(Function() VarValue("QtyRead") = "9", 5)
        Assert.Equal("9", VarValue("QtyRead"))
    End Sub

    ''' <summary>A table in a schema of its own (archive.history) besides public.parts: the cells still work on parts in public, the schema that holds the table they name.</summary>
    <Fact>
    Public Sub ATableInAnotherSchemaLeavesTheCellsOnTheirOwn()
        Sql("CREATE SCHEMA IF NOT EXISTS archive", "CREATE TABLE IF NOT EXISTS archive.history (partno varchar(20))")
        Try
            Start(Odbc)
            Ui(Sub()
                   SetVarRunTimeValue(GetVariableIndex("PartNo"), "P-3", 0, 0)
                   SetVarRunTimeValue(GetVariableIndex("NewQty"), "4", 0, 0)
               End Sub)
            Assert.True(WaitFor(Function() VarValue("QtyRead") = "4", 5))
        Finally
            Sql("DROP SCHEMA archive CASCADE")
        End Try
    End Sub

    ''' <summary>An array delete from index 2 for 2 deletes the parts that Gone_2 and Gone_3 name, and one whose first row has no column deletes as the delete without arrays does: every row of its table. One that fails (a part name against the numeric qty) reports its error in DBError.</summary>
    <Fact>
    Public Sub ArrayDeleteRunsForEachElementOfItsRange()
        Sql("INSERT INTO parts VALUES ('G-1', 1), ('G-2', 2), ('G-3', 3)", "CREATE TABLE IF NOT EXISTS lots (lot integer)", "DELETE FROM lots", "INSERT INTO lots VALUES (1), (2)")
        For Each v In {"Gone_1", "Gone_2", "Gone_3"}
            OutsideConfig.Lines(cfg, "pwVariable.txt", True, v, "", "Local", "0", "", "", "", "", "", "", "", "", "")
        Next
        Dim fromTwo As String() = {"True", "Constant", "2", "Constant", "2", "False", ""}
        Dim deleteLots As String() = Cell("Delete", fromTwo, {"", "", "", "", "", ""})
        deleteLots(3) = "lots"
        OutsideConfig.Chart(cfg, "Gone", Cell("Delete", fromTwo, {"", "partno", "String", "20", "", "= '%Gone%'"}), deleteLots, Cell("Delete", fromTwo, {"", "qty", "Numeric", "", "", "= %Gone%"}))
        Start(Odbc)
        Ui(Sub()
               For i As Integer = 1 To 3
                   SetVarRunTimeValue(GetVariableIndex("Gone_" & i), "G-" & i, 0, 0)
               Next
           End Sub)

        Assert.True(WaitFor(Function() CLng(Sql("SELECT count(*) FROM parts WHERE partno LIKE 'G-%'")) = 1, 5), "deleted")
        Assert.Equal("G-1", Sql("SELECT partno FROM parts WHERE partno LIKE 'G-%'"))
        Assert.True(WaitFor(Function() CLng(Sql("SELECT count(*) FROM lots")) = 0, 5), "lots deleted")
        Assert.True(WaitFor(Function() VarValue("DBError").StartsWith("Logic Execute DBBrowser Delete Error-"), 5), "error reported")
    End Sub

    ''' <summary>An array select from index 3 for 2 of 3 rows (a table of its own) fills Arr_3 and Arr_4 with the first two, and no element outside them.</summary>
    <Fact>
    Public Sub ArraySelectFromAStartAboveOneFillsItsElements()
        Sql("CREATE TABLE IF NOT EXISTS lots (lot integer)", "DELETE FROM lots", "INSERT INTO lots VALUES (1), (2), (3)")
        For Each v In {"Arr", "Arr_1", "Arr_2", "Arr_3", "Arr_4", "Arr_5"}
            OutsideConfig.Lines(cfg, "pwVariable.txt", True, v, "", "Local", "0", "", "", "", "", "", "", "", "", "")
        Next
        Dim selectLots As String() = Cell("Select", {"True", "Constant", "3", "Constant", "2", "False", ""}, {"Arr", "lot", "Numeric", "", "", ""}, {"", "", "", "", "", "ORDER BY lot"})
        selectLots(3) = "lots"
        OutsideConfig.Chart(cfg, "Lots", selectLots)
        Start(Odbc)

        Assert.True(WaitFor(Function() VarValue("Arr_4") = "2", 5))
        Assert.Equal({"0", "0", "1", "2", "0"}, {VarValue("Arr_1"), VarValue("Arr_2"), VarValue("Arr_3"), VarValue("Arr_4"), VarValue("Arr_5")})
    End Sub
End Class
