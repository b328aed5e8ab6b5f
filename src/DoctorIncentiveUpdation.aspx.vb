''' <summary>
''' Lets a hospital recompute the doctor incentive on its bills over a date range, either for a list
''' of doctors or for all of them, and records each run. The doctor list is a DataTable kept in
''' ViewState. Every change goes through BindDoctor, which stores the table and rebinds the
''' repeater, so each later postback reads back the same rows. Page_Load seeds the table once,
''' ItemCommand adds and removes rows, and btnUpdate reads it together with the dates and check
''' boxes. The update and its log row run in one transaction, and LoadUpdationDate then shows the
''' newest recorded end date.
''' </summary>
Public Class DoctorIncentive_DoctorIncentiveUpdation
    Inherits Page
    Implements IRequiresSessionState

    Protected WithEvents Head1 As HtmlHead
    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents divLoadMessage As UpdateProgress
    Protected WithEvents hidUpdationdate As HtmlInputHidden
    Protected WithEvents Span3 As HtmlGenericControl
    Protected WithEvents txtFromDate As HtmlInputText
    Protected WithEvents txtToDate As HtmlInputText
    Protected WithEvents chkAll As CheckBox
    Protected WithEvents chkRad As CheckBox
    Protected WithEvents rptDoctor As Repeater
    Protected WithEvents hidConfirm As HtmlInputHidden
    Protected WithEvents btnUpdate As HtmlInputButton
    Protected WithEvents btnCancel As HtmlInputButton
    Protected WithEvents UpdatePanel1 As UpdatePanel
    Protected WithEvents StoreRequisition As HtmlForm

    Private ReadOnly Property ConnectionString() As String
        Get
            Return ConfigurationManager.ConnectionStrings("HIS").ConnectionString
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The hospital code falls back to the HoCode app setting when the session has none, and
        ' every query below filters by it.
        If Session("HoCode") Is Nothing Then Session("HoCode") = ConfigurationManager.AppSettings("HoCode")
        If Not IsPostBack Then
            LoadUpdationDate()
            BindDoctor(NewDoctorTable())
        End If
    End Sub

    Private Sub LoadUpdationDate()
        Using con As New NpgsqlConnection(ConnectionString)
            ' The newest run by Updation_Date wins, and its To_Date is shown rather than its run
            ' time, e.g. a To_Date of 2031-01-31 becomes "31/01/2031".
            Dim cmd As New NpgsqlCommand("SELECT To_Date FROM IncentiveUpdation WHERE HoCode = @HoCode ORDER BY Updation_Date DESC LIMIT 1", con)
            cmd.Parameters.AddWithValue("HoCode", Session("HoCode"))
            con.Open()
            Dim toDate As Object = cmd.ExecuteScalar()
            ' When this hospital has no earlier run there is no row, ExecuteScalar returns
            ' Nothing, and the field is left empty.
            hidUpdationdate.Value = If(toDate Is Nothing, "", CDate(toDate).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        End Using
    End Sub

    Protected Sub rptDoctor_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs) Handles rptDoctor.ItemCommand
        ' Both commands edit the table saved by the last BindDoctor, so rows persist across
        ' postbacks without a database read.
        Dim dt As DataTable = ViewState("Doctor")
        If e.CommandName = "AddRow" Then
            Dim code As String = CType(e.Item.FindControl("hidFootDocode"), HtmlInputHidden).Value
            ' The hidden code is filled only by picking a doctor from the search list, so a name
            ' that is typed but not picked is refused.
            If code = "" Then
                ShowMessage("Select a doctor from the list")
                Return
            ElseIf dt.Rows.Find(code) IsNot Nothing Then
                ShowMessage("This doctor is already listed")
                Return
            End If
            dt.Rows.Add(code, CType(e.Item.FindControl("txtDoctor"), HtmlInputText).Value)
        ElseIf e.CommandName = "DeleteRow" Then
            ' CommandArgument carries the row's Do_Code and serves as the key of the row to drop.
            dt.Rows.Remove(dt.Rows.Find(e.CommandArgument))
        End If
        BindDoctor(dt)
    End Sub

    Protected Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAll.CheckedChanged
        ' Listed rows stay in ViewState while the table is hidden, and the update ignores them
        ' whenever the box is checked.
        rptDoctor.Visible = Not chkAll.Checked
    End Sub

    Protected Sub btnUpdate_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.ServerClick
        ' Only a post whose hidConfirm is "Y" does anything, so an unconfirmed click returns
        ' without a message.
        If hidConfirm.Value <> "Y" Then Return
        Dim fromDate, toDate As Date
        ' Exact dd/MM/yyyy parsing rejects other formats and impossible dates such as 31/02/2026.
        If Not Date.TryParseExact(txtFromDate.Value, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, fromDate) OrElse
           Not Date.TryParseExact(txtToDate.Value, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, toDate) Then
            ShowMessage("Enter the dates as dd/mm/yyyy")
            Return
        ElseIf fromDate > toDate Then
            ShowMessage("From Date must not be after To Date")
            Return
        End If
        Dim dt As DataTable = ViewState("Doctor")
        ' With no doctor listed and Include All Doctor off, the update could match no bill, so it
        ' is stopped here.
        If Not chkAll.Checked AndAlso dt.Rows.Count = 0 Then
            ShowMessage("Add a doctor or check Include All Doctor")
            Return
        End If
        Dim bills As Integer
        Using con As New NpgsqlConnection(ConnectionString)
            con.Open()
            Using tran As NpgsqlTransaction = con.BeginTransaction()
                ' Each bill's incentive is its amount times the doctor's percentage, e.g. 2000 at
                ' 5 percent gives 100. @All makes the doctor list irrelevant. When @Rad is false,
                ' bills whose Service_Type is 'RAD' are skipped, while a null type still counts.
                ' BETWEEN includes both end dates.
                Dim cmd As New NpgsqlCommand("UPDATE BillDetail b SET Incentive_Amt = b.Amount * d.Incentive_Per / 100 FROM DoctorMaster d " &
                    "WHERE d.Do_Code = b.Do_Code AND b.HoCode = @HoCode AND b.Bill_Date BETWEEN @FromDate AND @ToDate " &
                    "AND (@All OR b.Do_Code = ANY(@Doctors)) AND (@Rad OR b.Service_Type IS DISTINCT FROM 'RAD')", con, tran)
                cmd.Parameters.AddWithValue("HoCode", Session("HoCode"))
                cmd.Parameters.AddWithValue("FromDate", fromDate)
                cmd.Parameters.AddWithValue("ToDate", toDate)
                cmd.Parameters.AddWithValue("All", chkAll.Checked)
                ' The listed codes go as an array for ANY; an empty array matters only when @All
                ' is false.
                cmd.Parameters.AddWithValue("Doctors", (From r As DataRow In dt.Rows Select CStr(r("Do_Code"))).ToArray())
                cmd.Parameters.AddWithValue("Rad", chkRad.Checked)
                bills = cmd.ExecuteNonQuery()
                ' The command and its parameters are reused, so the log row gets the same hospital
                ' and dates as the update.
                cmd.CommandText = "INSERT INTO IncentiveUpdation (HoCode, From_Date, To_Date, Updation_Date) VALUES (@HoCode, @FromDate, @ToDate, now())"
                cmd.ExecuteNonQuery()
                ' The update and the log row commit together; an exception before this point
                ' leaves neither, because the transaction is disposed uncommitted.
                tran.Commit()
            End Using
        End Using
        LoadUpdationDate()
        ' Clearing the confirmation means the next Update post needs a new "Y".
        hidConfirm.Value = ""
        ShowMessage("Incentive updated for " & bills & " bill(s)")
    End Sub

    Protected Sub btnCancel_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.ServerClick
        txtFromDate.Value = ""
        txtToDate.Value = ""
        hidConfirm.Value = ""
        chkAll.Checked = False
        chkRad.Checked = False
        rptDoctor.Visible = True
        BindDoctor(NewDoctorTable())
    End Sub

    Private Sub ShowMessage(ByVal message As String)
        ' With the fixed key "Message", a response carries at most one such alert.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "Message", "alert('" & message & "');", True)
    End Sub

    Private Function NewDoctorTable() As DataTable
        Dim dt As New DataTable("Doctor")
        dt.Columns.Add("Do_Code")
        dt.Columns.Add("Doc_Name")
        ' The primary key lets Rows.Find look up rows by code and detect duplicates.
        dt.PrimaryKey = New DataColumn() {dt.Columns("Do_Code")}
        Return dt
    End Function

    Private Sub BindDoctor(ByVal dt As DataTable)
        ViewState("Doctor") = dt
        rptDoctor.DataSource = dt
        rptDoctor.DataBind()
    End Sub
End Class
