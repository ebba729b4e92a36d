Public Class IPcreditnoteBLL
    ''' <summary>The bill category under which doctor visits are summed.</summary>
    Public Function FetchVisitcode(ByVal hoCode As String) As DataTable
        Return Table("SELECT h.ipc_vscode, c.pcc_desc AS vsdesc FROM hospital h JOIN category c ON c.pc_code = h.ipc_vscode WHERE h.mh_code = @p0", hoCode)
    End Function

    ''' <summary>The bill category under which pharmacy bills are summed.</summary>
    Public Function FetchPharmcode(ByVal hoCode As String) As DataTable
        Return Table("SELECT h.ipc_phcode, c.pcc_desc AS phdesc FROM hospital h JOIN category c ON c.pc_code = h.ipc_phcode WHERE h.mh_code = @p0", hoCode)
    End Function
End Class
