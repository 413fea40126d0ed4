Imports System.Reflection
Imports System.Threading

' What the tests share: fresh catalogs of the SQL Server stand-in, a UI thread of its own for each
' test (its forms are that thread's default instances, as in the program), and a user who answers
' the message boxes.
Module TestSupport
    Public ReadOnly Property Settings As Global.ralteNo.My.MySettings
        Get
            Return Global.ralteNo.My.MySettings.Default
        End Get
    End Property

    Public ReadOnly Property Forms As Global.ralteNo.My.MyProject.MyForms
        Get
            Return Global.ralteNo.My.MyProject.Forms
        End Get
    End Property

    ' A new, empty catalog, created by the stand-in from the shipped schema at first use.
    Function NewCatalog() As String
        Dim port As String = If(Environment.GetEnvironmentVariable("RALTENO_SQL_PORT"), "14330")
        Return "Data Source=127.0.0.1," & port & ";Initial Catalog=t" & Guid.NewGuid.ToString("N") & ";User ID=sa;Password=test"
    End Function

    ' Runs sql with the values as @p0, @p1, … and returns the first value of the first row.
    Function Query(ByVal connectionString As String, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using conn As New SqlClient.SqlConnection(connectionString)
            conn.Open()
            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                If TypeOf values(i) Is Byte() Then
                    cmd.Parameters.Add("@p" & i, SqlDbType.Image).Value = values(i)
                Else
                    cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                End If
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' A product as the sync compares them: Picture and timestamp tell a change, the stock its own.
    Sub AddProduct(ByVal connectionString As String, ByVal barCode As String, ByVal userCode As String, ByVal picture As String, ByVal timestamp As String, ByVal stock As Double, Optional ByVal name As String = "商品", Optional ByVal image As Byte() = Nothing)
        Query(connectionString, "INSERT INTO Products (BarCode, UserCode, ProductName, UnitPrice, QuantityPerUnit, QuantityPerUnit2nd, Picture, timestamp, UnitsInStock, Image) VALUES (@p0, @p1, @p2, 2.5, 1, 1, @p3, @p4, @p5, @p6)", barCode, userCode, name, picture, timestamp, stock, image)
    End Sub

    ' The settings a test relies on, back at their defaults, with the local database given.
    Sub ResetSettings(ByVal local As String, ByVal remote As String)
        Settings.ConnectionString = local
        Settings.CusConnectionString = remote
        Settings.Debug = False
        Settings.SyncTimes = 240
        Settings.Language = ""
        Settings.UpdateClient = False
        Settings.UpdateEmployee = False
        Settings.SwitchFillbyStock = True
        Settings.StockNectivoNoSync = False
        Settings.RemoteConnectTimeOut = 5
    End Sub

    ' Runs body on a new UI thread and rethrows what it threw; the thread's forms are disposed.
    Sub RunUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         For Each f As Form In New ArrayList(Application.OpenForms)
                                             f.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("the UI thread hangs")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString, failure)
    End Sub

    ' Lets the UI thread work until condition holds.
    Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim deadline As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ' Raises a control's protected event method, as a click of the user does.
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    Sub ClickCombo(ByVal combo As ComboBox)
        Raise(combo, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    Sub ClickLink(ByVal link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    ' Answers every message box of the UI thread with the given button (or its only one) and
    ' keeps their texts; does also whatever else the test asks on each tick.
    Class User
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Public OnTick As Action
        Private ReadOnly answer As DialogResult
        Private WithEvents Timer As New Windows.Forms.Timer With {.Interval = 20}

        Sub New(Optional ByVal answer As DialogResult = DialogResult.Yes)
            Me.answer = answer
            Timer.Start()
        End Sub

        Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
            For Each f As Form In New ArrayList(Application.OpenForms)
                If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                    Texts.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                    Dim buttons As List(Of Button) = f.Controls.OfType(Of Button).ToList
                    Dim pick As Button = buttons.FirstOrDefault(Function(b) b.DialogResult = answer)
                    If pick Is Nothing Then pick = buttons.First
                    pick.PerformClick()
                End If
            Next
            If OnTick IsNot Nothing Then OnTick()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Timer.Dispose()
        End Sub
    End Class
End Module
