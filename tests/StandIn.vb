''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer) on a fresh data file for the test run, and
''' seeds it before each test: two car sizes, a vehicle for each.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Private ReadOnly dataFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")
    Private ReadOnly server As Process

    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function

    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XCloseDisplay(ByVal display As IntPtr) As Integer
    End Function

    Public Sub New()
        ' The display now and then refuses a connection right after a build: wait until it takes one.
        For attempt As Integer = 1 To 50
            Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
            If display <> IntPtr.Zero Then
                XCloseDisplay(display)
                Exit For
            End If
            Threading.Thread.Sleep(100)
        Next
        Dim start As New ProcessStartInfo("mono", "SqlServer.exe """ & dataFile & """ Cars.sql")
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory
        server = Process.Start(start)
        If server.StandardOutput.ReadLine() Is Nothing Then Throw New InvalidOperationException("The SQL Server stand-in did not start.")
    End Sub

    Public Shared Sub Seed()
        Query("DELETE FROM dbo.Vehicle; DELETE FROM dbo.CarSize;" &
              "INSERT INTO dbo.CarSize VALUES ('Compact', 'C', 20.5, 0.1), ('Full', 'F', 30, 0.15);" &
              "INSERT INTO dbo.Vehicle VALUES ('V1', 'Ford', 'Focus', 'C'), ('V2', 'Chevy', 'Impala', 'F')")
    End Sub

    ''' <summary>
    ''' Runs SQL on the stand-in through the program's connection string; returns its rows.
    ''' </summary>
    Public Shared Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable()
        Using adapter As New SqlClient.SqlDataAdapter(sql, Global.Ch5_Two_Table_Update_Program.My.MySettings.Default.CarsConnectionString)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' The rows that the SQL reads from the stand-in, each as its values joined by spaces.
    ''' </summary>
    Public Shared Function Rows(ByVal sql As String) As String()
        Return (From row As DataRow In Query(sql).Rows Select String.Join(" ", row.ItemArray)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        IO.File.Delete(dataFile)
    End Sub
End Class

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of StandIn)
End Class
