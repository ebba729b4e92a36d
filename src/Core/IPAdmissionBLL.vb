''' <summary>
''' Reads two columns of the hospital row keyed by mh_code through Db.Text: the in-patient date as
''' dd/MM/yyyy and ou_code, each "" when unmatched.
''' </summary>
Public Class IPAdmissionBLL
    ''' <summary>The in-patient module's current date, dd/MM/yyyy.</summary>
    Public Function GetIpParamDate(ByVal hoCode As String) As String
        Return Text("SELECT to_char(ipd_paramdate, 'DD/MM/YYYY') FROM hospital WHERE mh_code = @p0", hoCode)
    End Function

    Public Function GetOuCode(ByVal hoCode As String) As String
        Return Text("SELECT ou_code FROM hospital WHERE mh_code = @p0", hoCode)
    End Function
End Class
