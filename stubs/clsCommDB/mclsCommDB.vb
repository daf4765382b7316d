' Stand-in for the outside common-settings library (clsCommDB): reads the common settings file
' INI\COMMON.xml beside the program, makes the database connection from it, keeps the log, gives the
' slip sequence and writes the settings back at the end (psb共通終了).
Imports System.IO
Imports System.Xml.Serialization
Imports Oracle.DataAccess.Client

''' <summary>The common settings file, one text field per setting.</summary>
Public Class clsXml初期設定
    Public Xml会社 As String = "1"
    Public Xml店舗 As String = "1"
    Public Xml処理店舗 As String = "99999"
    Public Xml端末 As String = "1"
    Public Xml担当者 As String = "1"
    Public Xml担当Level As String = "0"
    Public Xml伝票変更Pass As String = "0"
    Public Xml伝票削除Pass As String = "0"
    Public XmlPassWord As String = "0"
    Public Xml合計検証 As String = "0"
    Public Xml実行chk As String = "1"
    Public XmlCSV_WRITE_PATHLast As String = ""
    Public XmlSYS_TYPE As String = "0"
    Public XmlDB_HOST As String = "127.0.0.1"
    Public XmlDB_PORT As String = "3306"
    Public XmlDB_NAME As String = "H0302KG"
    Public XmlDB_USER As String = "h0302kg"
    Public XmlDB_PASSWORD As String = "h0302kg"
End Class

Public Class mclsCommDB

    Public Xml初期設定 As clsXml初期設定
    Public mcnnMate As OracleConnection
    Public gintSYS_TYPE As Integer
    Public mintSirtzSEQ_999 As Integer

    Private ReadOnly mstrFolder As String =
        Path.GetDirectoryName(GetType(mclsCommDB).Assembly.Location)

    Private ReadOnly Property SettingsFile As String
        Get
            Return Path.Combine(mstrFolder, "INI", "COMMON.xml")
        End Get
    End Property

    Public Sub New()
        Dim se As New XmlSerializer(GetType(clsXml初期設定))
        Using sr As New StreamReader(SettingsFile)
            Xml初期設定 = CType(se.Deserialize(sr), clsXml初期設定)
        End Using
        With Xml初期設定
            gintSYS_TYPE = CInt(Val(.XmlSYS_TYPE))
            mcnnMate = New OracleConnection(String.Format(
                "Server={0};Port={1};Database={2};User ID={3};Password={4};CharacterSet=utf8mb4",
                .XmlDB_HOST, .XmlDB_PORT, .XmlDB_NAME, .XmlDB_USER, .XmlDB_PASSWORD))
        End With
    End Sub

    ''' <summary>Appends one line to LOG\yyyyMMdd.log beside the program.</summary>
    Public Sub psbログ出力(ByVal strMsg As String)
        Dim strDir As String = Path.Combine(mstrFolder, "LOG")
        Directory.CreateDirectory(strDir)
        File.AppendAllText(Path.Combine(strDir, Format(Now, "yyyyMMdd") & ".log"),
                           Format(Now, "yyyy/MM/dd HH:mm:ss ") & strMsg & vbCrLf)
    End Sub

    Public Sub psbログ出力ERR(ByVal strPGMID As String, ByVal strSQL As String, ByVal ex As Exception)
        psbログ出力(strPGMID & " ERR " & strSQL & If(ex Is Nothing, "", " " & ex.Message))
    End Sub

    ''' <summary>Takes the next slip number of the company from the sequence table into mintSirtzSEQ_999.</summary>
    Public Sub pfcGetSirtzSEQ_999()
        mintSirtzSEQ_999 = CInt(fncNextSEQ(CInt(Val(Xml初期設定.Xml会社)), "DENP", 0))
    End Sub

    ''' <summary>Counts a sequence of SAIBAN up by one and returns the new value (1 for a new one).</summary>
    Private Function fncNextSEQ(ByVal intKaisya As Integer, ByVal strSyubetu As String, ByVal intSiire As Integer) As Long
        Dim cmd As New OracleCommand(
            "insert into SAIBAN (KAISYA, SYUBETU, SIIRE, SEQ) values (:KAISYA, :SYUBETU, :SIIRE, 1)" &
            " on duplicate key update SEQ = SEQ + 1", mcnnMate)
        cmd.Parameters.Add("KAISYA", intKaisya)
        cmd.Parameters.Add("SYUBETU", strSyubetu)
        cmd.Parameters.Add("SIIRE", intSiire)
        cmd.ExecuteNonQuery()
        cmd.CommandText = "select SEQ from SAIBAN where KAISYA = :KAISYA and SYUBETU = :SYUBETU and SIIRE = :SIIRE"
        Return CLng(cmd.ExecuteScalar())
    End Function

    ''' <summary>Writes the settings back to the common settings file.</summary>
    Public Sub psb共通終了()
        Dim se As New XmlSerializer(GetType(clsXml初期設定))
        Using sw As New StreamWriter(SettingsFile, False)
            se.Serialize(sw, Xml初期設定)
        End Using
    End Sub
End Class
