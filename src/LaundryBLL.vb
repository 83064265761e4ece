Imports System.Configuration
Imports System.Data
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Reads the hospital's laundry settings and its document list from PostgreSQL; each method
    ''' opens its own connection and the Using blocks close it when the method returns.
    ''' </summary>
    Public Class LaundryBLL

        ''' <summary>
        ''' The connection string is read from configuration on every call; if there is no "Laundry"
        ''' entry, ConnectionStrings returns Nothing and reading ConnectionString throws.
        ''' </summary>
        Private ReadOnly Property ConnectionString As String
            Get
                Return ConfigurationManager.ConnectionStrings("Laundry").ConnectionString
            End Get
        End Property

        ''' <summary>
        ''' The number of days the list looks back for the hospital; 0 when none is configured.
        ''' </summary>
        Public Function GetLaundryQueryBackdays(ByVal HoCode As String) As Integer
            Using con As New NpgsqlConnection(ConnectionString)
                Using cmd As New NpgsqlCommand("SELECT query_backdays FROM laundry_settings WHERE hocode = @hocode", con)
                    cmd.Parameters.AddWithValue("hocode", HoCode)
                    con.Open()
                    Dim result As Object = cmd.ExecuteScalar()
                    ' ExecuteScalar gives Nothing when no settings row matches the hospital code,
                    ' so a hospital without a row looks back 0 days.
                    If result Is Nothing Then Return 0
                    Return CInt(result)
                End Using
            End Using
        End Function

        ''' <summary>
        ''' One row per issue or return document whose transaction date is in the range, both days
        ''' included, newest first. DeptNs "D" keeps departments and "N" nursing stations whose name
        ''' contains Name; "" keeps every outlet. A RowLimit of 0 returns every row.
        ''' </summary>
        Public Function GetSearchGrid(ByVal FromDate As Date, ByVal ToDate As Date, ByVal DeptNs As String, ByVal Name As String, ByVal RowLimit As Integer) As DataTable
            ' The LEFT JOIN keeps documents that have no item lines, and COALESCE turns their sums
            ' into 0. Any DeptNs other than "" or "D" selects nursing stations. strpos on lowered
            ' text makes the name test case-blind, so "RADIO" matches "Radiology". NULLIF turns a
            ' RowLimit of 0 into NULL, and LIMIT NULL sets no limit. The quoted aliases keep the
            ' mixed-case column names, which PostgreSQL would otherwise fold to lower case.
            Dim sql As String =
                "SELECT d.irctype AS ""IRCTYPE"", d.irctypename AS ""IRCtypeName"", d.transtype AS ""TRANSTYPE"", d.emc_name AS ""EMC_NAME""," &
                " COALESCE(SUM(i.issued_qty), 0) AS ""TotalIssuedItems"", COALESCE(SUM(i.received_qty), 0) AS ""TotalReceivedItems""," &
                " d.reference_date AS ""ReferenceDate"", d.entry_date AS ""EntryDate"", d.docno AS ""DocNo""" &
                " FROM laundry_documents d LEFT JOIN laundry_document_items i ON i.docno = d.docno" &
                " WHERE d.reference_date BETWEEN @fromdate AND @todate" &
                " AND (@deptns = '' OR (d.irctype = CASE WHEN @deptns = 'D' THEN 'DEPARTMENT' ELSE 'NURSING STATION' END" &
                " AND strpos(lower(d.irctypename), lower(@name)) > 0))" &
                " GROUP BY d.docno ORDER BY d.reference_date DESC, d.entry_date DESC LIMIT NULLIF(@rowlimit, 0)"
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConnectionString)
                Using cmd As New NpgsqlCommand(sql, con)
                    ' Sending only the date part, typed as Date, makes BETWEEN compare whole days,
                    ' so documents on either end day are kept.
                    cmd.Parameters.AddWithValue("fromdate", NpgsqlTypes.NpgsqlDbType.Date, FromDate.Date)
                    cmd.Parameters.AddWithValue("todate", NpgsqlTypes.NpgsqlDbType.Date, ToDate.Date)
                    cmd.Parameters.AddWithValue("deptns", DeptNs)
                    cmd.Parameters.AddWithValue("name", Name)
                    cmd.Parameters.AddWithValue("rowlimit", RowLimit)
                    Using da As New NpgsqlDataAdapter(cmd)
                        ' Fill opens the closed connection itself and closes it again.
                        da.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function
    End Class
End Namespace
