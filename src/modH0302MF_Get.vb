Imports Oracle.DataAccess.Client

''' <summary>
''' マスタの取得: 店舗・仕入先・担当者・部門・ブランド・その他名称を表に読み、コンボに表示します
''' 表の列は CD と NM、行の並びはコンボの並びと同じです
''' </summary>
Public Module modH0302MF_Get

    ''' <summary>
    ''' Each table stays Nothing until its loader runs. fncGetNM_MyTable accepts Nothing and then
    ''' returns "未登録".
    ''' </summary>
    Public gdtbTENPO As DataTable
    Public gdtbSIIRE As DataTable
    Public gdtbTANTO As DataTable
    Public gdtbBUMON As DataTable
    Public gdtbMAKER As DataTable
    ''' <summary>
    ''' Nothing in this module assigns these directly. Callers fill them by passing them ByRef to
    ''' subMF_Index_Get_その他名.
    ''' </summary>
    Public gdtbColor As DataTable
    Public gdtb季節 As DataTable
    Public gdtbSIZE As DataTable

    ''' <summary>コードの名称。無い時は "未登録"</summary>
    Public Function fncGetNM_MyTable(ByVal dtb As DataTable, ByVal objCD As Object) As String
        If dtb IsNot Nothing Then
            ' The code is compared as Long, and "" & objCD lets a Nothing code go through
            ' conversion. The first row with an equal CD supplies the name.
            Dim lngCD As Long = fncCheck_CLng("" & objCD)
            For Each dr As DataRow In dtb.Rows
                If CLng(dr("CD")) = lngCD Then Return dr("NM").ToString
            Next
        End If
        Return "未登録"
    End Function

    Public Sub subMF_Index_Get_Tenpo(ByVal cbo As ComboBox)
        gdtbTENPO = fncGetMaster("TENPO", cbo)
    End Sub

    Public Sub subMF_Index_Get_Siire(ByVal cbo As ComboBox)
        gdtbSIIRE = fncGetMaster("SIIRE", cbo)
    End Sub

    Public Sub subMF_Index_Get_Tanto(ByVal cbo As ComboBox)
        gdtbTANTO = fncGetMaster("TANTO", cbo)
    End Sub

    Public Sub subMF_Index_Get_Bumon(ByVal cbo As ComboBox)
        gdtbBUMON = fncGetMaster("BUMON", cbo)
    End Sub

    Public Sub subMF_Index_Get_Maker(ByVal cbo As ComboBox)
        gdtbMAKER = fncGetMaster("MAKER", cbo)
    End Sub

    ''' <summary>その他名称（intType 3:季節 8:カラー）</summary>
    Public Sub subMF_Index_Get_その他名(ByRef dtb As DataTable, ByVal intType As Integer, ByVal cbo As ComboBox)
        ' ByRef lets the caller choose which global table, such as gdtbColor or gdtb季節, receives
        ' the result.
        dtb = fncGetMaster("SONOTA", cbo, intType)
    End Sub

    Private Function fncGetMaster(ByVal strTable As String, ByVal cbo As ComboBox, Optional ByVal intType As Integer = -1) As DataTable
        Dim dtb As New DataTable
        Dim cmd As New OracleCommand
        cmd.Connection = gobjCommDB.mcnnMate
        ' fncGetMaster is Private, so strTable only ever comes from the literal table names passed
        ' by the subs in this module.
        cmd.CommandText = "select CD, NM from " & strTable & " where KAISYA = :KAISYA"
        cmd.Parameters.Add("KAISYA", gintIni会社)
        ' The default of −1 skips the SYUBETU filter. A value of 0 or more adds it.
        If intType >= 0 Then
            cmd.CommandText &= " and SYUBETU = :SYUBETU"
            cmd.Parameters.Add("SYUBETU", intType)
        End If
        ' Sorting by CD keeps combo index i the same as table row i, so callers can use
        ' SelectedIndex to reach the row.
        cmd.CommandText &= " order by CD"
        Dim da As New OracleDataAdapter(cmd)
        da.Fill(dtb)

        ' A Nothing combo box loads only the table and leaves every control untouched.
        If cbo IsNot Nothing Then
            cbo.Items.Clear()
            For Each dr As DataRow In dtb.Rows
                ' PadLeft(5) right-aligns the code. For example, CD 12 with name A becomes "   12
                ' A", and a leading Val on the item text recovers 12.
                cbo.Items.Add(dr("CD").ToString.PadLeft(5) & " " & dr("NM").ToString)
            Next
        End If
        Return dtb
    End Function

End Module
