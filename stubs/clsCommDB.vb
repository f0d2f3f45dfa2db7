' Stand-in for clsCommDB.mclsCommDB, the common database class of a company library that no
' package registry serves. Written from its callers in src/ (listed in the README, "Layout").
' The Oracle server it talked to is stood in for by an SQLite file (Mono.Data.Sqlite); the part
' that makes the program's Oracle SQL run there is in OracleSqlite.vb.
'
' Common settings file: <program folder>/INI/CommDB.xml, read with XmlSerializer into
' Xml初期設定 (root element CommDB, one element per field, named like the field). The shipped file
' is UTF-8; any encoding its XML declaration names is honoured.
' Every relative path in it (Xmlオラクル, the CSV, PDF and LOG folders) is taken from the program
' folder mstrPATH. Back slashes in it are read as folder separators.

Imports System.Globalization
Imports System.Text
Imports System.Xml.Serialization
Imports Mono.Data.Sqlite

Namespace clsCommDB

    ''' <summary>
    ''' 共通設定（INI\CommDB.xml）の内容。要素名はフィールド名と同じ。
    ''' </summary>
    <XmlRoot("CommDB")>
    Public Class clsXml初期設定
        Public Xml会社 As Integer
        Public Xml店舗 As Integer
        Public Xml名称 As String
        Public Xml端末 As Integer
        Public Xml端末名称 As String
        Public Xml担当者 As Long
        Public Xml複数起動 As Integer
        ''' <summary>データベース（SQLite ファイル）</summary>
        Public Xmlオラクル As String
        Public XmlCSV_READ_PATH As String
        Public XmlCSV_READ_PATHLast As String
        Public XmlCSV_READ_Last As Integer
        Public XmlCSV_WRITE_PATH As String
        Public XmlCSV_WRITE_PATHLast As String
        Public XmlCSV_WRITE_Last As Integer
        Public XmlEXCEL_PATH As String
        Public XmlPDF_PATH As String
        Public XmlLOG_PATH As String
        ''' <summary>ログファイル名（XmlLOG_PATH のフォルダ内）</summary>
        Public XmlLOG As String
        Public Xml端末Level As Integer
        Public Xml担当Level As Integer
        Public XmlメンテMode As Integer
        Public Xml実行チェック As Boolean
        ''' <summary>スーパーパスワード。無い・負のときは -1（打てる数字のどれとも、パスワード画面の「入力なし」とも合わない）</summary>
        Public XmlSuperPassWord As Integer = -1
        Public XmlPrintNo As Integer
        Public Xml検索 As Integer
        Public Xml処理店舗 As Integer
        Public Xmlプリンター As String
        Public XmlTotalPage As Integer
    End Class

    ''' <summary>
    ''' 共通ＤＢクラス
    ''' </summary>
    Partial Public Class mclsCommDB

        Private Const C_設定ファイル As String = "INI/CommDB.xml"
        Private Const C_ログファイル As String = "CommDB.log"

        Private Shared ReadOnly mencShift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")

        '接続（生成時は未接続）
        Public mcnnMate As New SqliteConnection

        'プログラムの実行パス
        Public mstrPATH As String
        'ログ出力先フォルダとファイル名
        Public mstrLOG_Path As String
        Public mstrMs_Log As String

        '共通設定
        Public Xml初期設定 As New clsXml初期設定

        'ＤＢ日付（yyyyMMdd）・時刻（HHmmss）
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer

        'メッセージ
        Public mstrMsg_1 As String
        Public mstrMsg_2 As String

        'ＣＳＶ・ＰＤＦ書出しダイアログ
        Public mstrCSV_Write_Title As String
        Public mstrCSV_Write_Path As String
        Public mstrCSV_Write_Name As String
        Public mstrCSV_Write_Filter As String
        Public mstrCSV_Write_Filter_Chk As String
        Public mstrCSV_Write_File_Name As String
        ''' <summary>0 選択、1 キャンセル、2 拡張子違い、9 エラー</summary>
        Public mintCSV_Write_Status As Integer

        Shared Sub New()
            ' Mono.Data.Sqlite binds registered functions when a connection opens, so NVL is
            ' registered before any connection of this class can be opened.
            SqliteFunction.RegisterFunction(GetType(clsNVL))
        End Sub

        ''' <summary>
        ''' 共通開始：共通設定ファイルを読み込む。読めなければ False。
        ''' </summary>
        ''' <param name="objForm">呼出し元（使用しない）</param>
        Public Function pfc共通開始(ByVal objForm As Object) As Boolean

            Dim serializer As New XmlSerializer(GetType(clsXml初期設定))

            Try
                Using stmFile As New FileStream(fncFullPath(C_設定ファイル), FileMode.Open, FileAccess.Read)
                    Xml初期設定 = CType(serializer.Deserialize(stmFile), clsXml初期設定)
                End Using
            Catch ex As Exception
                Return False
            End Try

            If Xml初期設定.XmlSuperPassWord < 0 Then Xml初期設定.XmlSuperPassWord = -1
            mstrLOG_Path = fncFullPath(Xml初期設定.XmlLOG_PATH)
            mstrMs_Log = Xml初期設定.XmlLOG

            Return True

        End Function

        ''' <summary>
        ''' データベース接続。ファイルが無ければスクリプト（schema.sql）から作る。
        ''' </summary>
        Public Function pfcDBOpen() As Boolean

            Dim strFile As String = fncFullPath(Xml初期設定.Xmlオラクル)
            Dim blnNew As Boolean = False

            If strFile = "" Then Return False
            If mcnnMate.State = ConnectionState.Open Then Return True

            Try
                blnNew = Not File.Exists(strFile)
                If blnNew AndAlso Path.GetDirectoryName(strFile) <> "" Then
                    Directory.CreateDirectory(Path.GetDirectoryName(strFile))
                End If

                mcnnMate.ConnectionString = "Data Source=" & strFile & ";Version=3"
                mcnnMate.Open()

                ' A missing database file is made here and filled from schema.sql, then deleted
                ' again if that fails. A connection to an Oracle server never creates its
                ' database.
                If blnNew Then
                    Call psbSQL_Script(fncSchemaScript())
                End If

                ' LIKE compares case-sensitively, as on the Oracle server.
                Using cmd As SqliteCommand = mcnnMate.CreateCommand()
                    cmd.CommandText = "PRAGMA case_sensitive_like = ON"
                    cmd.ExecuteNonQuery()
                End Using

                Return True

            Catch ex As Exception
                mcnnMate.Close()
                If blnNew AndAlso File.Exists(strFile) Then File.Delete(strFile)
                psbログ出力("pfcDBOpen," & strFile & "," & ex.Message)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' ＤＢの日付・時刻を mintSYSDATE（yyyyMMdd）と mintSYSDATE_Time（HHmmss）に取得する。
        ''' </summary>
        Public Function pfcGetSysdate() As Boolean

            Try
                Using cmd As SqliteCommand = mcnnMate.CreateCommand()
                    ' The date and time come from the clock of the machine running the program,
                    ' since SQLite runs in-process. Oracle's SYSDATE comes from the server's
                    ' clock.
                    cmd.CommandText = "SELECT strftime('%Y%m%d', 'now', 'localtime'), strftime('%H%M%S', 'now', 'localtime')"
                    Using rdr As SqliteDataReader = cmd.ExecuteReader()
                        rdr.Read()
                        mintSYSDATE = CInt(rdr.GetString(0))
                        mintSYSDATE_Time = CInt(rdr.GetString(1))
                    End Using
                End Using
                Return True
            Catch ex As Exception
                psbログ出力("pfcGetSysdate," & ex.Message)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' メッセージ取得：番号 intMsg1 を mstrMsg_1 に、intMsg2 を mstrMsg_2 に（0 なら取らない）。
        ''' どちらかが無ければ False。
        ''' </summary>
        Public Function FncGET_MSG(ByVal intMsg1 As Integer, ByVal intMsg2 As Integer) As Boolean

            mstrMsg_1 = ""
            mstrMsg_2 = ""

            Try
                Using cmd As SqliteCommand = mcnnMate.CreateCommand()
                    cmd.CommandText = "SELECT MSGNM FROM MSG WHERE MSGNO = @MSGNO"
                    cmd.Parameters.AddWithValue("@MSGNO", intMsg1)
                    Dim objMsg As Object = cmd.ExecuteScalar()
                    If objMsg Is Nothing OrElse IsDBNull(objMsg) Then Return False
                    mstrMsg_1 = objMsg.ToString

                    If intMsg2 <> 0 Then
                        cmd.Parameters("@MSGNO").Value = intMsg2
                        objMsg = cmd.ExecuteScalar()
                        If objMsg Is Nothing OrElse IsDBNull(objMsg) Then Return False
                        mstrMsg_2 = objMsg.ToString
                    End If
                End Using
                Return True
            Catch ex As Exception
                psbログ出力("FncGET_MSG," & ex.Message)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' 書出しファイル選択：mstrCSV_Write_* から保存ダイアログを出し、
        ''' mstrCSV_Write_File_Name・mstrCSV_Write_Path・mintCSV_Write_Status を設定する。
        ''' </summary>
        Public Function pfcCSV_Write_Main() As Boolean

            mstrCSV_Write_File_Name = ""

            Try
                Dim strDir As String = fncFullPath(mstrCSV_Write_Path)
                If strDir = "" Then strDir = fncFullPath(".")
                Directory.CreateDirectory(strDir)

                Using dlg As New SaveFileDialog
                    dlg.Title = mstrCSV_Write_Title
                    dlg.InitialDirectory = strDir
                    dlg.FileName = mstrCSV_Write_Name
                    dlg.Filter = mstrCSV_Write_Filter

                    If dlg.ShowDialog() <> DialogResult.OK Then
                        mintCSV_Write_Status = 1
                        Return False
                    End If

                    mstrCSV_Write_File_Name = dlg.FileName
                    If Not Path.IsPathRooted(mstrCSV_Write_File_Name) Then
                        mstrCSV_Write_File_Name = Path.Combine(strDir, mstrCSV_Write_File_Name)
                    End If
                End Using

                mstrCSV_Write_Path = Path.GetDirectoryName(mstrCSV_Write_File_Name)

                If String.IsNullOrEmpty(mstrCSV_Write_Filter_Chk) OrElse
                   mstrCSV_Write_File_Name.EndsWith(mstrCSV_Write_Filter_Chk, StringComparison.OrdinalIgnoreCase) Then
                    mintCSV_Write_Status = 0
                Else
                    mintCSV_Write_Status = 2
                End If

            Catch ex As Exception
                psbログ出力("pfcCSV_Write_Main," & ex.Message)
                mintCSV_Write_Status = 9
            End Try

            Return (mintCSV_Write_Status = 0)

        End Function

        ''' <summary>
        ''' 書出しファイルへ１行（CRLF 付き、Shift_JIS）。blnAppend = False なら新規に作る。
        ''' </summary>
        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strLine As String) As Boolean

            Try
                Using wtr As New StreamWriter(mstrCSV_Write_File_Name, blnAppend, mencShift_JIS)
                    wtr.Write(strLine & vbCrLf)
                End Using
                Return True
            Catch ex As Exception
                psbログ出力(strPGMID & ",ＣＳＶ書込みエラー," & ex.Message)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' ログ出力：mstrLOG_Path のログファイル（mstrMs_Log、無ければ CommDB.log）へ日時付きで１行追加（改行は空白に）。
        ''' ログ先が無い設定なら何もしない。書けなくても処理は止めない。
        ''' </summary>
        Public Sub psbログ出力(ByVal strText As String)

            If String.IsNullOrEmpty(mstrLOG_Path) Then Exit Sub

            Try
                Directory.CreateDirectory(mstrLOG_Path)
                Dim strFile As String = Path.Combine(mstrLOG_Path, If(String.IsNullOrEmpty(mstrMs_Log), C_ログファイル, mstrMs_Log))
                File.AppendAllText(strFile,
                                   Now.ToString("yyyy'/'MM'/'dd HH':'mm':'ss", CultureInfo.InvariantCulture) & "," &
                                   Replace(Replace(strText, vbCr, ""), vbLf, " ") & vbCrLf,
                                   mencShift_JIS)
            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' 相対パスはプログラムのフォルダ（mstrPATH）から。空なら "".
        ''' </summary>
        Private Function fncFullPath(ByVal strPath As String) As String

            If String.IsNullOrEmpty(strPath) Then Return ""

            strPath = strPath.Replace("\"c, Path.DirectorySeparatorChar)
            If Path.IsPathRooted(strPath) Then Return strPath

            Return Path.GetFullPath(Path.Combine(If(mstrPATH, ""), strPath))

        End Function

        ''' <summary>
        ''' データベース作成スクリプト（Stubs.dll に埋め込んだ schema.sql）
        ''' </summary>
        Private Shared Function fncSchemaScript() As String

            Using stm As Stream = GetType(mclsCommDB).Assembly.GetManifestResourceStream("schema.sql")
                Using rdr As New StreamReader(stm, Encoding.UTF8)
                    Return rdr.ReadToEnd()
                End Using
            End Using

        End Function

        ''' <summary>
        ''' スクリプト（複数の文）を一つのトランザクションで実行する。
        ''' </summary>
        Private Sub psbSQL_Script(ByVal strScript As String)

            Using trn As SqliteTransaction = mcnnMate.BeginTransaction()
                Using cmd As SqliteCommand = mcnnMate.CreateCommand()
                    cmd.Transaction = trn
                    cmd.CommandText = strScript
                    cmd.ExecuteNonQuery()
                End Using
                trn.Commit()
            End Using

        End Sub

        ''' <summary>
        ''' 一つの文を実行して結果の行を dtb に追加する。objParam は名前と値を交互に並べる。
        ''' dtb に列があれば同じ名前の列へ（値は列の型に変換される）、無ければ結果の列を作る。
        ''' 失敗は例外のまま呼出し元へ返す。
        ''' </summary>
        Friend Shared Sub psbSQL_Fill(ByVal cnn As SqliteConnection, ByVal strSQL As String, ByVal dtb As DataTable, ByVal ParamArray objParam() As Object)

            Dim i As Integer

            Using cmd As SqliteCommand = cnn.CreateCommand()
                cmd.CommandText = strSQL
                For i = 0 To objParam.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(objParam(i)), objParam(i + 1))
                Next

                Using rdr As SqliteDataReader = cmd.ExecuteReader()

                    If dtb.Columns.Count = 0 Then
                        For i = 0 To rdr.FieldCount - 1
                            dtb.Columns.Add(rdr.GetName(i), rdr.GetFieldType(i))
                        Next
                    End If

                    While rdr.Read()
                        Dim dtr As DataRow = dtb.NewRow()
                        For i = 0 To rdr.FieldCount - 1
                            If dtb.Columns.Contains(rdr.GetName(i)) Then
                                dtr(rdr.GetName(i)) = rdr.GetValue(i)
                            End If
                        Next
                        dtb.Rows.Add(dtr)
                    End While

                End Using
            End Using

        End Sub

    End Class

End Namespace
