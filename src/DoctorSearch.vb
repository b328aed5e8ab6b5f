' Feeds the doctor box's autocomplete: this hospital's doctors whose name holds the typed text, as JSON.
Public Class DoctorSearch
    Implements IHttpHandler

    Public ReadOnly Property IsReusable() As Boolean Implements IHttpHandler.IsReusable
        Get
            ' The handler keeps no per-request fields, so one instance can serve every request.
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim doctors As New List(Of Dictionary(Of String, String))
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("HIS").ConnectionString)
            ' ILIKE matches case-insensitively, so Text=kum also finds names holding "Kum";
            ' results come sorted by name.
            Dim cmd As New NpgsqlCommand("SELECT Do_Code, Doc_Name FROM DoctorMaster WHERE HoCode = @HoCode AND Doc_Name ILIKE '%' || @Text || '%' ORDER BY Doc_Name", con)
            ' A missing HoCode or Text becomes an empty string, and an empty Text gives the
            ' pattern '%%', which matches every name of the hospital.
            cmd.Parameters.AddWithValue("HoCode", If(context.Request("HoCode"), ""))
            cmd.Parameters.AddWithValue("Text", If(context.Request("Text"), ""))
            con.Open()
            Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                While reader.Read()
                    doctors.Add(New Dictionary(Of String, String) From {{"Do_Code", reader.GetString(0)}, {"Doc_Name", reader.GetString(1)}})
                End While
            End Using
        End Using
        context.Response.ContentType = "application/json"
        ' Writes a JSON array of objects with Do_Code and Doc_Name keys, or "[]" when nothing
        ' matches.
        context.Response.Write(New JavaScriptSerializer().Serialize(doctors))
    End Sub
End Class
