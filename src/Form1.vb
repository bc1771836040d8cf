' Computes an approximation of pi from a typed iteration count, shows it, adds it to a bound list
' box and inserts it as a new row in the Pi table of a LocalDB file. On load, every stored row is
' read into that list and into a data set that later inserts reuse, so loading must come first.
' The selected object feeds both the output labels and the values written to a new row.
Imports System.ComponentModel
Imports System.Data.SqlClient
Public Class Form1

    ''' <summary>
    ''' Bound to the list box at load, so each item added here also appears in the list.
    ''' </summary>
    Dim lstPi As BindingList(Of Pi) = New BindingList(Of Pi)
    Dim dsPi As DataSet = New DataSet
    Dim objSelectedPi As Pi
    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        Dim objPi As New Pi
        Dim dblNewValue As Double = 0
        Dim counter As Double = 0
        Dim x As Double = 1

        ' Text that is not a number is reported and nothing is calculated. A count of zero or less
        ' skips the loop and yields 0.
        If Not IsNumeric(txtBox.Text) Then
            MessageBox.Show("Please enter a number of iterations.", "Calculate Pi")
            Exit Sub
        End If
        Dim maxIteration As Double = CDbl(txtBox.Text)
        For i As Double = 1 To maxIteration
            ' Each pass adds two terms of the series 4/1 - 4/3 + 4/5 - 4/7 ..., so one iteration
            ' gives 2.6667 and two give 2.8952.
            dblNewValue = dblNewValue + (4 / x) - (4 / (x + 2))
            x = x + 4
            counter = counter + 1
        Next

        objPi.Value = dblNewValue
        objPi.Length = CInt(counter)

        optLength.Text = objPi.Length
        optValue.Text = objPi.Value
        lstPi.Add(objPi)
        ' Must be set before PopulateRow, which copies the selected object's values into the new
        ' row.
        objSelectedPi = objPi

        Dim conPi As SqlConnection = ConnectToDb()
        Try
            Dim adapPi As New SqlDataAdapter("SELECT * FROM [Pi]", conPi)
            Dim builder As New SqlCommandBuilder(adapPi)
            adapPi.InsertCommand = builder.GetInsertCommand()
            adapPi.UpdateCommand = builder.GetUpdateCommand()

            Dim dtbPi As DataTable = dsPi.Tables("[Pi]")
            Dim rowPi As DataRow = dtbPi.NewRow
            PopulateRow(rowPi)
            dtbPi.Rows.Add(rowPi)
            ' The new row's Id comes from the schema loaded at startup and is read before the
            ' insert runs.
            objPi.Id = CInt(rowPi("Id"))

            ' Rows loaded by Fill are unchanged, so only the row added above is sent as an insert.
            adapPi.Update(dsPi, "[Pi]")

        Finally
            conPi.Close()
            conPi.Dispose()
        End Try
    End Sub

    Private Sub Output()
        If objSelectedPi IsNot Nothing Then
            optLength.Text = objSelectedPi.Length
            optValue.Text = objSelectedPi.Value
        Else
            optLength.Text = ""
            optValue.Text = ""
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbxPi.DataSource = lstPi
        lbxPi.DisplayMember = "length"

        Dim conPi As SqlConnection = ConnectToDb()
        Try
            Dim adapPi As New SqlDataAdapter("SELECT * FROM [Pi]", conPi)
            ' Loading the schema before the data gives the table its key, which the command
            ' builder and new rows rely on.
            adapPi.FillSchema(dsPi, SchemaType.Source, "[Pi]")
            adapPi.Fill(dsPi, "[Pi]")

            Dim dtbPi As DataTable = dsPi.Tables("[Pi]")

            For Each rowPi As DataRow In dtbPi.Rows
                Dim objPi As New Pi
                objPi.Length = CInt(rowPi("Length"))
                objPi.Value = CDbl(rowPi("Value"))
                lstPi.Add(objPi)
            Next

            objSelectedPi = lbxPi.SelectedItem

            Output()

        Finally
            conPi.Close()
            conPi.Dispose()
        End Try
    End Sub
    Private Function ConnectToDb() As SqlConnection
        Dim tempPath As String = Application.StartupPath
        ' Drops the last 9 characters of the startup path, so C:\App\bin\Debug becomes C:\App\ and
        ' the file opened is C:\App\Pi.mdf.
        tempPath = tempPath.Substring(0, tempPath.Length - 9)
        Dim strConnection As String = "Server=(LocalDB)\MSSQLLocalDB;Integrated Security=true;" & "AttachDbFileName=" & tempPath & "Pi.mdf"
        Dim conPi As New SqlConnection(strConnection)
        conPi.Open()
        ' Returned already open; each caller closes and disposes it in a Finally block.
        Return conPi
    End Function

    Private Sub lbxPi_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxPi.SelectedIndexChanged
        If lbxPi.SelectedItem IsNot Nothing Then
            objSelectedPi = lbxPi.SelectedItem
            Output()
        Else
            objSelectedPi = Nothing
            Output()
        End If
    End Sub

    Private Sub PopulateRow(ByVal row As DataRow)
        row("Value") = objSelectedPi.Value
        row("Length") = objSelectedPi.Length
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://author-site.example/")
    End Sub
End Class
