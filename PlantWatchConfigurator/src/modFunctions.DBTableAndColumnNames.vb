' Fills combo boxes with the table names of a SQL Server database and with the column names of one
' table. Both subs use the connection string at intDatabaseConnectionStringIndex in
' strDBB_Database_ConnectionString and do nothing when it is empty. Each opens its own connection,
' fills a DataSet and binds its first table to the box. Errors appear in a message box instead of
' being raised.
Imports System.Data.SqlClient
Partial Module modFunctions
    Public Sub LoadDBTableNames(ByRef lb As ComboBox)
        If Not strDBB_Database_ConnectionString(intDatabaseConnectionStringIndex) = "" Then
            lb.Text = ""
            Try
                Using Connection As SqlConnection = New SqlConnection(strDBB_Database_ConnectionString(intDatabaseConnectionStringIndex))
                    Connection.Open()

                    Dim cmd2 = "SELECT name FROM sys.tables"

                    Dim da As SqlDataAdapter = New SqlDataAdapter(cmd2, Connection)

                    Using ds As DataSet = New DataSet()
                        da.Fill(ds)

                        With lb
                            .DataSource = ds.Tables(0)
                            .DisplayMember = "name"
                            .ValueMember = "name"
                        End With
                    End Using
                End Using
                ' Binding a DataSource selects the first row, so clearing Text again leaves no
                ' table shown as chosen.
                lb.Text = ""
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub
    Public Sub LoadDBColumnNames(ByVal TableName As String, ByRef lb As ComboBox)
        If Not strDBB_Database_ConnectionString(intDatabaseConnectionStringIndex) = "" Then

            Try
                Using Connection As SqlConnection = New SqlConnection(strDBB_Database_ConnectionString(intDatabaseConnectionStringIndex))
                    Connection.Open()

                    Dim cmd2 = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = @TableName"

                    Dim da As SqlDataAdapter = New SqlDataAdapter(cmd2, Connection)
                    ' Nothing becomes an empty name, which matches no table and binds an empty
                    ' list. Only the name is filtered, so same-named tables in different schemas
                    ' add their columns together.
                    da.SelectCommand.Parameters.AddWithValue("@TableName", If(TableName, ""))

                    Using ds As DataSet = New DataSet()
                        da.Fill(ds)

                        With lb
                            .DataSource = ds.Tables(0)
                            .DisplayMember = "Column_Name"
                            .ValueMember = "Column_Name"
                        End With
                    End Using
                End Using
            Catch ex As Exception
                MsgBox("***" & ex.ToString)
            End Try
        End If
    End Sub

End Module
