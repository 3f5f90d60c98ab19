''' <summary>
''' What needs SQL Server, in the running program (RuntimeStartApp): the StoredProcedure cell and the
''' traceability database go through System.Data.SqlClient to SQL Server, which is not to be had
''' here. The sample plus the trace database (pwTraceDatabase.txt) and the DB browser database
''' PWSQL (NativeSQL, command and status variables SPStart, SPStop, SPStatus, SPError), both at a
''' loopback port where no server listens, and the chart Trace, run by Tick1s, whose
''' StoredProcedure cell calls Item_Count with PartNo and returns Count. Both run up to the
''' connection, which is refused.
''' </summary>
<Collection("Runtime globals")>
Public Class OutsideSqlServerTests
    Implements IDisposable

    Private Const NoServer As String = "Data Source=127.0.0.1,1;Initial Catalog=PW;User ID=pw;Password=pw;Connect Timeout=2"

    Public Sub New()
        Begin()
        RuntimeStartApp.End()
        Dim cfg As String = SampleConfig.UseSampleConfig()
        For Each v In {"PartNo", "Count", "SPStart", "SPStop", "SPStatus", "SPError", "Lot", "Lot_1", "Lot_2", "Consumed"}
            OutsideConfig.Lines(cfg, "pwVariable.txt", True, v, "", "Local", "0", "", "", "", "", "", "", "", "", "")
        Next
        OutsideConfig.Lines(cfg, "pwTraceDatabase.txt", False, "yes", NoServer, "no", "", "", "", "")
        OutsideConfig.Lines(cfg, "pwDBBDatabase.txt", False, "1", "PWSQL", "plant SQL Server", NoServer, "30", "NativeSQL", "select 1", "60", "No", "yes", "SPStart", "SPStop", "SPStatus", "SPError")
        OutsideConfig.Chart(cfg, "Trace", {"StoredProcedure", "PWSQL", "Item_Count", "1", "1", "",
                                           "@Part", "Variable", "PartNo", "String", "20",
                                           "@Count", "IntegerNumber", "Count"})
        OutsideConfig.Chart(cfg, "Consume", {"ActionConsumeMaterial", "Constant", "PN-C", "Array", "Lot", "Constant", "1", "Constant", "2", "False", "Constant", "PN-P", "Device", "", "Consumed"})
        OutsideConfig.StartRuntime()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        OutsideConfig.StopRuntime()
    End Sub

    <Fact>
    Public Sub TheStoredProcedureCellAndTheTraceDatabaseRunUpToTheRefusedConnection()
        Assert.False(DBGenealogy_IsConnected)
        Assert.Contains(Ui(Function() MainForm.lstSysLog.Items.Cast(Of String)().ToArray()), Function(m) m.Contains("Genealogy DB Failed to connect"))
        WaitFor(Function() VarValue("SPStatus") = "FailedToConnect", 5)
        Assert.Equal("FailedToConnect", VarValue("SPStatus"))
        Assert.True(WaitFor(Function() VarValue("SPError") = "Failed to Execute Stored ProcedureItem_Count", 5))
    End Sub

    ''' <summary>A Consume cell over an array (Lot_1, Lot_2) once the trace database is lost (its command set as a good start sets it, on the connection now closed): each insert throws and the status holds -1 for each.</summary>
    <Fact>
    Public Sub AConsumeOverAnArrayReportsEachInsertThatThrows()
        Ui(Sub()
               myCommand.Connection = myConnection
               DBGenealogy_IsConnected = True
           End Sub)
        Try
            Assert.True(WaitFor(Function() VarValue("Consumed") = "-1-1", 5))
        Finally
            Ui(Sub() DBGenealogy_IsConnected = False)
        End Try
    End Sub
End Class
