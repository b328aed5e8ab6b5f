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
        If Session("HoCode") Is Nothing Then Session("HoCode") = ConfigurationManager.AppSettings("HoCode")
        If Not IsPostBack Then
            LoadUpdationDate()
            BindDoctor(NewDoctorTable())
        End If
    End Sub

    Private Sub LoadUpdationDate()
        Using con As New NpgsqlConnection(ConnectionString)
            Dim cmd As New NpgsqlCommand("SELECT To_Date FROM IncentiveUpdation WHERE HoCode = @HoCode ORDER BY Updation_Date DESC LIMIT 1", con)
            cmd.Parameters.AddWithValue("HoCode", Session("HoCode"))
            con.Open()
            Dim toDate As Object = cmd.ExecuteScalar()
            hidUpdationdate.Value = If(toDate Is Nothing, "", CDate(toDate).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        End Using
    End Sub

    Private Function NewDoctorTable() As DataTable
        Dim dt As New DataTable("Doctor")
        dt.Columns.Add("Do_Code")
        dt.Columns.Add("Doc_Name")
        dt.PrimaryKey = New DataColumn() {dt.Columns("Do_Code")}
        Return dt
    End Function

    Private Sub BindDoctor(ByVal dt As DataTable)
        ViewState("Doctor") = dt
        rptDoctor.DataSource = dt
        rptDoctor.DataBind()
    End Sub
End Class
