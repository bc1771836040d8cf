' Drives a real Form1 through its controls against a fresh tests/Pi.mdf made from src/Pi.sql.
Module Tests
    ''' <summary>
    ''' One database path, two folders above the program's folder, shared by Run and by every test.
    ''' </summary>
    ReadOnly Db As String = Path.GetFullPath(Path.Combine(Application.StartupPath, "..", "..", "Pi.mdf"))

    Function Main() As Integer
        Dim failed As Integer = 0
        Dim all As Action() = {AddressOf StartListsSavedResults, AddressOf CalculateShowsAndSavesResult,
                               AddressOf PickShowsResult, AddressOf ZeroCountSavesZero, AddressOf TextCountIsReportedAndSavesNothing}
        For Each test As Action In all
            Try
                ' Each test starts from an empty database. File.Delete does not throw when the
                ' file is absent, and Run's connection has no FailIfMissing, so opening it creates
                ' a new file that the schema script then fills.
                File.Delete(Db)
                Run(File.ReadAllText(Path.Combine(Application.StartupPath, "..", "..", "..", "src", "Pi.sql")))
                test()
                Console.WriteLine("PASS " & test.Method.Name)
            Catch ex As Exception
                failed += 1
                Console.WriteLine("FAIL " & test.Method.Name & ": " & ex.ToString())
            End Try
        Next
        Console.WriteLine((all.Length - failed) & " passed, " & failed & " failed")
        ' The process exit code is 0 only when all five tests pass, and 1 otherwise.
        Return If(failed = 0, 0, 1)
    End Function

    Function Run(ByVal sql As String) As DataTable
        Dim rows As New DataTable()
        Using con As New SqliteConnection("Data Source=" & Db)
            con.Open()
            ' A SELECT fills the table with its rows. The schema script returns none, so Main gets
            ' an empty table back.
            rows.Load(New SqliteCommand(sql, con).ExecuteReader())
        End Using
        Return rows
    End Function

    Function Calculate(ByVal count As String) As Form1
        Dim form As New Form1()
        ' The form is shown first because PerformClick only raises Click on a button that is
        ' visible and enabled.
        form.Show()
        form.Controls("txtBox").Text = count
        CType(form.Controls("btnCalculate"), Button).PerformClick()
        Return form
    End Function

    Sub StartListsSavedResults()
        ' The first form calculates and saves count 3, so the new form must list that one saved
        ' row, with value 2.976 to three decimals.
        Calculate("3").Close()
        Dim form As New Form1()
        form.Show()
        Dim list As ListBox = form.Controls("lbxPi")
        Assert.Equal(1, list.Items.Count)
        Assert.Equal(3, CType(list.Items(0), Pi).Length)
        Assert.Equal(2.976, CType(list.Items(0), Pi).Value, 3)
    End Sub

    Sub CalculateShowsAndSavesResult()
        Dim form As Form1 = Calculate("3")
        Assert.Equal("3", form.Controls("optLength").Text)
        Assert.Equal(2.976, CDbl(form.Controls("optValue").Text), 3)
        Assert.Equal(1, CType(form.Controls("lbxPi"), ListBox).Items.Count)
        Dim rows As DataTable = Run("SELECT Length, Value FROM Pi")
        Assert.Equal(1, rows.Rows.Count)
        ' SQLite returns the Length column as a Long, so the expected value is 3L to match its
        ' type.
        Assert.Equal(3L, rows.Rows(0)("Length"))
        Assert.Equal(2.976, CDbl(rows.Rows(0)("Value")), 3)
    End Sub

    Sub PickShowsResult()
        Dim form As Form1 = Calculate("1")
        form.Controls("txtBox").Text = "3"
        CType(form.Controls("btnCalculate"), Button).PerformClick()
        ' The form calculated counts 1 and then 3. Picking index 0, the count-1 result, must bring
        ' back 1 and 2.667 in place of the count-3 output.
        CType(form.Controls("lbxPi"), ListBox).SelectedIndex = 0
        Assert.Equal("1", form.Controls("optLength").Text)
        Assert.Equal(2.667, CDbl(form.Controls("optValue").Text), 3)
    End Sub

    Sub ZeroCountSavesZero()
        ' A count of 0 still saves one row, and both the text box and the stored value show 0.
        Dim form As Form1 = Calculate("0")
        Assert.Equal("0", form.Controls("optValue").Text)
        Dim rows As DataTable = Run("SELECT Length, Value FROM Pi")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(0.0, CDbl(rows.Rows(0)("Value")))
    End Sub

    Sub TextCountIsReportedAndSavesNothing()
        ' Closes the message box that Calculate shows, and keeps its caption.
        Dim shown As New List(Of String)
        ' Calculate does not return until the message box is closed. Every 100 ms this timer
        ' records the caption of each open form other than Form1 and closes it. ToList copies the
        ' collection first, because closing a form changes OpenForms while it is being walked.
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Not TypeOf open Is Form1 Then shown.Add(open.Text) : open.Close()
                                    Next
                                End Sub
        closer.Start()
        Dim form As Form1 = Calculate("three")
        ' The timer is stopped once Calculate returns, so it cannot close forms in later tests.
        closer.Stop()
        ' Exactly one dialog, captioned "Calculate Pi", must have appeared. The empty list and
        ' empty table show that the text count saved nothing.
        Assert.Equal({"Calculate Pi"}, shown)
        Assert.Equal(0, CType(form.Controls("lbxPi"), ListBox).Items.Count)
        Assert.Equal(0, Run("SELECT * FROM Pi").Rows.Count)
    End Sub
End Module
