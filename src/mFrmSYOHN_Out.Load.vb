' Load prepares the shared global state that the product master output screen and its lookup
' helpers work from. It takes the common DB object given through CommDB. If the connection is
' still closed, the form starts and opens the database itself; if not, it reuses the caller's
' connection. It then hands that connection and the log settings to every lookup object, reads the
' system date, the XML start-up settings and three company-level options, and only then loads the
' name lists, combo boxes and title, which depend on that state.
Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    ' 項目の使用有効無効
    '----------------------------------------------------------------------------

    'λ: 2012/03/13 Add Start 発注残一括更新中かでのDataGrid 制御 
    'λ: 2012/03/13 Add End   発注残一括更新中かでのDataGrid 制御 


    ' データコード名称
    '----------------------------------------------------------------
    '#   商品部数
    '----------------------------------------------------------------

    Public WriteOnly Property CommDB() As clsCommDB.mclsCommDB
        Set(ByVal value As clsCommDB.mclsCommDB)
            ' Load reads gobjCommDB and gcnnMate before anything else, so a caller passing the
            ' common DB object must set this property before the form is shown.
            gobjCommDB = value
            gcnnMate = value.mcnnMate
        End Set
    End Property


    Private Sub mFrmSYOHN_Out_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    'λ ******************終了*********************

    ''' <summary>
    ''' 【引数】      ： 
    ''' 【戻り値】    ： 
    ''' 【機能説明】  ： フォームLoad
    '''                  
    ''' 【備考】      ： 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mFrmSYOHN_Out_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        gstrVER = "Ver " & Me.ProductVersion

        ' プログラムの実行パス


        gstrAPL_PATH = Application.StartupPath


        ' The start-up path is pushed into the common object before pfc共通開始 runs, so that call
        ' sees this program's folder.
        gobjCommDB.mstrPATH = gstrAPL_PATH


        ' A closed connection means this form runs standalone and must start and open the database
        ' itself. An open one means a caller already did that, and the Else branch only reuses it.
        If (gcnnMate.State = ConnectionState.Closed) Then


            ' If start-up fails, the form closes and Exit Sub stops the rest of Load. Unlike the
            ' DB-open failure below, this path does not set gbln強制終了.
            If (gobjCommDB.pfc共通開始(Nothing) = False) Then
                MsgBox("プログラム開始できませんでした。強制終了いたします。")

                Call Me.Close()

                Exit Sub
            End If

            If (gobjCommDB.pfcDBOpen = False) Then

                MsgBox("データベースに接続できませんでした。強制終了いたします。")

                ' gbln強制終了 is raised only for the connection failure, so other code can tell a
                ' forced shutdown from a normal close.
                gbln強制終了 = True
                Call Me.Close()

                Exit Sub
            Else

                ' データベースに接続出来た場合

                gcnnMate = gobjCommDB.mcnnMate
                ' gblnDBOpen = True marks that this form opened the connection. That later decides
                ' whether company and store come from the XML settings or from mintInKaisya and
                ' mintInTenpo.
                gblnDBOpen = True

            End If


            ' ReDim gives indices 0 to gintMax画面項目. The loop enables only 1 and up, so slot 0
            ' keeps its default False. For example, with a maximum of 3, slots 1 to 3 become True
            ' and slot 0 stays False.
            ReDim mblnIn有効(gintMax画面項目)


            For i = 1 To gintMax画面項目

                mblnIn有効(i) = True

            Next i

            ' Standalone start forces mode 1, which later selects the "商品マスタ出力処理" title. Mode 0,
            ' the search title, can only come from a caller setting mintInMode.
            Me.mintInMode = 1
            Me.mintInMaster = C_商品

        Else
            ' The path was already written into gobjCommDB.mstrPATH above, so this reads back that
            ' same value.
            gstrAPL_PATH = gobjCommDB.mstrPATH


            ' False here means the connection belongs to the caller. Company and store are then
            ' taken from this form's mintInKaisya and mintInTenpo, which the caller is expected to
            ' fill.
            gblnDBOpen = False


        End If
        ' Every lookup object receives the connection now held by gobjCommDB. This must come after
        ' the open above, because pfcDBOpen can replace gobjCommDB.mcnnMate.
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate

        gobjDbnri.mcnnMate = gobjCommDB.mcnnMate

        gobjBunri.mcnnMate = gobjCommDB.mcnnMate

        gobjBumon.mcnnMate = gobjCommDB.mcnnMate

        gobjSiire.mcnnMate = gobjCommDB.mcnnMate

        gobjMaker.mcnnMate = gobjCommDB.mcnnMate

        gobjClass.mcnnMate = gobjCommDB.mcnnMate

        gobjSyohn.mcnnMate = gobjCommDB.mcnnMate

        gobjTanto.mcnnMate = gobjCommDB.mcnnMate

        gobjRegmf.mcnnMate = gobjCommDB.mcnnMate

        gobjKmf.mcnnMate = gobjCommDB.mcnnMate

        'Δ　↓↓↓　******** MOD Start 2013/06/02 *****************
        gobjSname.mcnnMate = gobjCommDB.mcnnMate

        gobjSystm.mcnnMate = gobjCommDB.mcnnMate

        gobjEOSCD.mcnnMate = gobjCommDB.mcnnMate

        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
        'Δ　↑↑↑　******** MOD End   2013/06/02 *****************

        gFrmモニター明細.gcnnMate = gobjCommDB.mcnnMate

        ' Each lookup object's own mobjcommDB also gets the connection, so both the helper and its
        ' inner common object use the same one.
        gobjTenpo.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjDbnri.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjBunri.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjBumon.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjSiire.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjMaker.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjClass.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjSyohn.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjTanto.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjRegmf.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjKmf.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        'Δ　↓↓↓　******** MOD Start 2013/06/02 *****************
        gobjSname.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

        gobjSystm.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
        'Δ　↑↑↑　******** MOD End   2013/06/02 *****************

        gobjTenpo.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjDbnri.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjBunri.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjBumon.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjSiire.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjMaker.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjClass.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjSyohn.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjTanto.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjRegmf.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjKmf.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        'Δ　↓↓↓　******** MOD Start 2013/06/02 *****************
        gobjSname.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

        gobjSystm.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
        'Δ　↑↑↑　******** MOD End   2013/06/02 *****************

        gFrmMs_Get.mobjCmn.mstrLOG_Path = gobjCommDB.mstrLOG_Path


        gobjTenpo.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjDbnri.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjBunri.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjBumon.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjSiire.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjMaker.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjClass.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjSyohn.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjTanto.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjRegmf.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjKmf.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        'Δ　↓↓↓　******** MOD Start 2013/06/02 *****************
        gobjSname.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

        gobjSystm.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
        'Δ　↑↑↑　******** MOD End   2013/06/02 *****************

        gFrmMs_Get.mobjCmn.mstrMs_Log = gobjCommDB.mstrMs_Log

        ' gobjEOSCD receives the whole common object rather than single fields, so it shares every
        ' setting held by gobjCommDB.
        gobjEOSCD.mobjcommDB = gobjCommDB



        ' The start date and time below are read from fields filled by this call, so it must come
        ' first.
        gobjCommDB.pfcGetSysdate()


        gintSTART_Date = gobjCommDB.mintSYSDATE

        gintSTART_Time = gobjCommDB.mintSYSDATE_Time


        ' Company and store must be set before the option lookups further down, because each
        ' lookup key uses gintIni会社.
        If (gblnDBOpen = True) Then

            gintIni会社 = gobjCommDB.Xml初期設定.Xml会社

            gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗

        Else
            gintIni会社 = Me.mintInKaisya

            gintIni店舗 = Me.mintInTenpo

        End If


        ' The remaining settings come from the XML in both branches, whichever side opened the
        ' connection.
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称


        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末

        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称


        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者

        gintIni複数起動 = gobjCommDB.Xml初期設定.Xml複数起動


        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル


        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH


        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast

        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last


        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH


        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast

        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last


        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH


        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH


        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH


        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG


        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level

        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level


        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode

        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック


        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord

        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo


        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索


        gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗


        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター


        gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage


        'Γ↓↓↓********** MOD Start 2013/03/15 **********
        mintSyohnTenpoLock = 0
        ' Each option lookup reuses row 0 of mudtSNAME as its key: company, main code 999 and a
        ' sub code. The next lookup overwrites that key. On success, mdecVALUE1 is converted to
        ' Integer. This one uses sub code 40.
        With gobjSname
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 40
            If .fncその他名_get = True Then
                mintSyohnTenpoLock = .mudtSNAME(0).mdecVALUE1
            End If
        End With

        '共通クラスに渡す
        gobjSyohn.mintSyohnTenpoLock = mintSyohnTenpoLock
        'Γ↑↑↑********** MOD End   2013/03/15 **********

        '1:50管理かどうか
        gintEOSCD = 0
        ' Same lookup pattern with sub code 73, giving the 1:50 management flag.
        With gobjSname
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 73
            If .fncその他名_get = True Then
                gintEOSCD = .mudtSNAME(0).mdecVALUE1
            End If
        End With

        '消費税免税事業者かどうか
        gintTaxFree = 0
        ' Same lookup pattern with sub code 319, giving the tax-exempt business flag.
        With gobjSname
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 319
            If .fncその他名_get = True Then
                gintTaxFree = .mudtSNAME(0).mdecVALUE1
            End If
        End With

        If gintTaxFree = 0 Then
        End If

        ' The grid-ready flag is cleared before the screen definition and lists are loaded.
        mblnDataGridSet = False


        ' *****************************
        ' KzDATAMAP.xml 
        ' ***************************** 
        Call subXml_画面定義_Read()


        ' 画面の位置 

        Top = 0


        ' 店舗名
        Call subGetTenpoNM()


        ' 運送便名
        Call subGetDbnriNM()


        ' 分類（中）名
        Call subGetBunriNM()

        ' 分類（部）名
        Call subGetBumonNM()


        ' 商品仕入ｺｰﾄﾞ名
        Call subGetSiireNM()


        ' メーカー名
        Call subGetMakerNM()


        ' 商品種別名
        Call subGetClassNM()


        ' 担当者名
        Call subGetTantoNM()


        ' 登録者名
        Call subGetRegmfNM()


        Call subGetSnameNM()
        ' *****************************
        ' コンボボックス
        ' ***************************** 
        Call subコンボボックスデータ設定()

        ' *****************************
        ' タイトル
        ' ***************************** 
        If Me.mintInMode = 0 Then
            Me.lblTITLE.Text = "商品マスタ検索（　一覧表示　）"

        Else
            Me.lblTITLE.Text = "商品マスタ出力処理"

        End If

    End Sub

End Class
