''' <summary>
''' 商品マスタ出力処理を商品検索（モード 0）として呼ぶ例：選ばれた商品のコードと名称を表示する
''' </summary>
Module LookupExample

    ''' <summary>
    ''' Opens the common settings and the database, shows the product search form, then prints the
    ''' chosen code and name.
    ''' </summary>
    Sub Main()
        '呼出し元の共通クラス（共通設定とデータベースを開いたもの）
        Dim objCommDB As New clsCommDB.mclsCommDB
        objCommDB.mstrPATH = Application.StartupPath
        ' OrElse stops at the first failure, so pfcDBOpen runs only after pfc共通開始 has succeeded.
        If Not objCommDB.pfc共通開始(Nothing) OrElse Not objCommDB.pfcDBOpen() Then
            Console.WriteLine("データベースに接続できませんでした。")
            Exit Sub
        End If

        '一覧に出す項目：併売コード（4）を外し、コードの次に商品名が並ぶようにする
        Dim bln有効(FrmSYOHN_Out.ModSYOHN_Out_Main.gintMax画面項目) As Boolean
        ' The array's upper bound is gintMax画面項目, so i runs from 1 to 108; index 0 is never set
        ' and stays False.
        For i As Integer = 1 To bln有効.Length - 1
            bln有効(i) = (i <> FrmSYOHN_Out.ModSYOHN_Out_Main.EXC_併売ｺｰﾄﾞ)
        Next

        Dim frm As New FrmSYOHN_Out.mFrmSYOHN_Out
        frm.CommDB = objCommDB
        frm.mintInMode = 0
        frm.mintInKaisya = objCommDB.Xml初期設定.Xml会社
        frm.mintInTenpo = objCommDB.Xml初期設定.Xml処理店舗
        frm.mintInMaster = 10
        frm.mblnIn有効 = bln有効
        ' Application.Run returns only when frm closes, so the Out fields below are read after the
        ' user has chosen.
        Application.Run(frm)

        If frm.mblnOutFlag Then
            Console.WriteLine(frm.mlngOutCD & " " & frm.mstrOutNM)
        Else
            Console.WriteLine("選択されませんでした。")
        End If
        objCommDB.mcnnMate.Close()
    End Sub

End Module
