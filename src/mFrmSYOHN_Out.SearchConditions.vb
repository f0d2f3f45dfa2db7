' Copies the search conditions typed on this form into the shared gPara基本 array, one entry per
' condition item, following the per-item settings held in gudt項目Data. An item is filled only when
' its mintFlag is 1; otherwise its gPara基本 entry keeps whatever it held before. When mintToTxtFlag
' is 1 the item is a range read from its From and To boxes, and blnWhereFlag is set True.
' Otherwise only the From box is read, its value is written to both ends, and blnWhereFlag is set
' False. Date, month and time entries have their separators removed before they are stored, and
' every other item is stored as typed.
Option Strict Off
Option Explicit On
Imports System.Data.OracleClient
Partial Public Class mFrmSYOHN_Out
	Inherits System.Windows.Forms.Form
	
	
    '条件設定
	Private Sub sub検索条件設定()
		    '	2009/7/9(木) 追加 ブロック更新修正 START
		    '* 検索条件設定に使うラジオボタン
		    '  1　--->　開始からTOで範囲指定
		    '  0　--->　開始のみ
		    '2009/7/9(木) 追加 ブロック更新修正 END
		    '01日付
        If gudt項目Data(C_日付).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_日付).mintToTxtFlag = 1 Then
                ' Range mode marks blnWhereFlag True and reads both boxes, so the two ends can
                ' differ. For example, From "2009/07/01" and To "2009/07/31" store 20090701 and
                ' 20090731.
                gPara基本(C_日付).blnWhereFlag = True
                ' Slashes are stripped so the date can be held as a number, e.g. "2009/07/09"
                ' becomes "20090709".
                gPara基本(C_日付).lngFrom = Replace((txt01日付From.Text),"/","")
                ' Nothing here checks that To is not earlier than From, so a reversed range is
                ' stored exactly as entered.
                gPara基本(C_日付).lngTo = Replace((txt01日付To.Text),"/","")
            Else
                ' Single-value mode ignores the To box entirely, so whatever text it holds has no
                ' effect on the stored condition.
                gPara基本(C_日付).blnWhereFlag = False
                gPara基本(C_日付).lngFrom = Replace((txt01日付From.Text),"/","")
                ' Both ends come from the From box, so a single date "2009/07/09" yields From = To
                ' = 20090709, and the pair still reads as a range one value wide.
                gPara基本(C_日付).lngTo = Replace((txt01日付From.Text),"/","")
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'02時間（秒）
        If gudt項目Data(C_時間).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_時間).mintToTxtFlag = 1 Then
                ' Times get the same range handling as dates. For example, "09:00:00" to
                ' "17:30:00" stores 090000 and 173000 once the colons are removed.
                gPara基本(C_時間).blnWhereFlag = True
                ' Colons are stripped, e.g. "12:34:56" becomes 123456 and "09:05:00" becomes 90500.
                gPara基本(C_時間).lngFrom = Replace((txt02時間From.Text),":","")
                ' An empty To box passes an empty string through, because this method substitutes
                ' no default. If the target field is numeric, Option Strict Off lets the String
                ' convert implicitly, so empty or non-numeric text fails at run time rather than
                ' at compile time.
                gPara基本(C_時間).lngTo = Replace((txt02時間To.Text),":","")
            Else
                gPara基本(C_時間).blnWhereFlag = False
                gPara基本(C_時間).lngFrom = Replace((txt02時間From.Text),":","")
                ' The From time is copied to To, so a single time such as "12:00:00" becomes the
                ' equal pair 120000 / 120000.
                gPara基本(C_時間).lngTo = Replace((txt02時間From.Text),":","")
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'03店舗
        If gudt項目Data(C_店舗).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then
                ' Code items such as this one are copied with no separator removal or trimming, so
                ' leading zeros or spaces go across exactly as typed.
                gPara基本(C_店舗).blnWhereFlag = True
                gPara基本(C_店舗).lngFrom = (txt03店舗From.Text)
                gPara基本(C_店舗).lngTo = (txt03店舗To.Text)
            Else
                ' For a single-store condition only txt03店舗From is consulted.
                gPara基本(C_店舗).blnWhereFlag = False
                gPara基本(C_店舗).lngFrom = (txt03店舗From.Text)
                ' For example, entering store "5" in From gives From = To = 5, whatever the To box
                ' contains.
                gPara基本(C_店舗).lngTo = (txt03店舗From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'04大分類
        If gudt項目Data(C_大分類).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_大分類).mintToTxtFlag = 1 Then
                ' Same range pattern as the store item, using the txt04 boxes.
                gPara基本(C_大分類).blnWhereFlag = True
                gPara基本(C_大分類).lngFrom = (txt04大分類From.Text)
                gPara基本(C_大分類).lngTo = (txt04大分類To.Text)
            Else
                gPara基本(C_大分類).blnWhereFlag = False
                gPara基本(C_大分類).lngFrom = (txt04大分類From.Text)
                ' A single value is duplicated so that later code sees one shape for both modes: a
                ' From/To pair.
                gPara基本(C_大分類).lngTo = (txt04大分類From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'05分類
        If gudt項目Data(C_分類).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_分類).mintToTxtFlag = 1 Then
                ' Range mode for this item reads both txt05 boxes unchanged.
                gPara基本(C_分類).blnWhereFlag = True
                gPara基本(C_分類).lngFrom = (txt05分類From.Text)
                gPara基本(C_分類).lngTo = (txt05分類To.Text)
            Else
                gPara基本(C_分類).blnWhereFlag = False
                gPara基本(C_分類).lngFrom = (txt05分類From.Text)
                gPara基本(C_分類).lngTo = (txt05分類From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'06部門
        If gudt項目Data(C_部門).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_部門).mintToTxtFlag = 1 Then
                ' Department ranges take both boxes exactly as typed.
                gPara基本(C_部門).blnWhereFlag = True
                gPara基本(C_部門).lngFrom = (txt06部門From.Text)
                gPara基本(C_部門).lngTo = (txt06部門To.Text)
            Else
                gPara基本(C_部門).blnWhereFlag = False
                gPara基本(C_部門).lngFrom = (txt06部門From.Text)
                gPara基本(C_部門).lngTo = (txt06部門From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'07仕入
        If gudt項目Data(C_仕入).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_仕入).mintToTxtFlag = 1 Then
                ' Range taken from both txt07 boxes.
                gPara基本(C_仕入).blnWhereFlag = True
                gPara基本(C_仕入).lngFrom = (txt07仕入From.Text)
                gPara基本(C_仕入).lngTo = (txt07仕入To.Text)
            Else
                gPara基本(C_仕入).blnWhereFlag = False
                gPara基本(C_仕入).lngFrom = (txt07仕入From.Text)
                gPara基本(C_仕入).lngTo = (txt07仕入From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'08メーカー
        If gudt項目Data(C_メーカー).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_メーカー).mintToTxtFlag = 1 Then
                ' Maker range taken from both txt08 boxes.
                gPara基本(C_メーカー).blnWhereFlag = True
                gPara基本(C_メーカー).lngFrom = (txt08メーカーFrom.Text)
                gPara基本(C_メーカー).lngTo = (txt08メーカーTo.Text)
            Else
                gPara基本(C_メーカー).blnWhereFlag = False
                gPara基本(C_メーカー).lngFrom = (txt08メーカーFrom.Text)
                gPara基本(C_メーカー).lngTo = (txt08メーカーFrom.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'09クラス
        If gudt項目Data(C_クラス).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_クラス).mintToTxtFlag = 1 Then
                ' Class range taken from both txt09 boxes.
                gPara基本(C_クラス).blnWhereFlag = True
                gPara基本(C_クラス).lngFrom = (txt09クラスFrom.Text)
                gPara基本(C_クラス).lngTo = (txt09クラスTo.Text)
            Else
                gPara基本(C_クラス).blnWhereFlag = False
                gPara基本(C_クラス).lngFrom = (txt09クラスFrom.Text)
                gPara基本(C_クラス).lngTo = (txt09クラスFrom.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'10商品
        If gudt項目Data(C_商品).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_商品).mintToTxtFlag = 1 Then
                ' Product range; the text is stored as typed, with no separator removal.
                gPara基本(C_商品).blnWhereFlag = True
                gPara基本(C_商品).lngFrom = (txt10商品From.Text)
                gPara基本(C_商品).lngTo = (txt10商品To.Text)
            Else
                gPara基本(C_商品).blnWhereFlag = False
                gPara基本(C_商品).lngFrom = (txt10商品From.Text)
                gPara基本(C_商品).lngTo = (txt10商品From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'12担当
        If gudt項目Data(C_担当).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_担当).mintToTxtFlag = 1 Then
                ' This item reads the txt11担当 boxes.
                gPara基本(C_担当).blnWhereFlag = True
                gPara基本(C_担当).lngFrom = (txt11担当From.Text)
                gPara基本(C_担当).lngTo = (txt11担当To.Text)
            Else
                gPara基本(C_担当).blnWhereFlag = False
                gPara基本(C_担当).lngFrom = (txt11担当From.Text)
                gPara基本(C_担当).lngTo = (txt11担当From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'13顧客
        If gudt項目Data(C_顧客).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_顧客).mintToTxtFlag = 1 Then
                ' This item reads the txt12顧客 boxes.
                gPara基本(C_顧客).blnWhereFlag = True
                gPara基本(C_顧客).lngFrom = (txt12顧客From.Text)
                gPara基本(C_顧客).lngTo = (txt12顧客To.Text)
            Else
                gPara基本(C_顧客).blnWhereFlag = False
                gPara基本(C_顧客).lngFrom = (txt12顧客From.Text)
                gPara基本(C_顧客).lngTo = (txt12顧客From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'14客層
        If gudt項目Data(C_客層).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_客層).mintToTxtFlag = 1 Then
                ' This item reads the txt13客層 boxes.
                gPara基本(C_客層).blnWhereFlag = True
                gPara基本(C_客層).lngFrom = (txt13客層From.Text)
                gPara基本(C_客層).lngTo = (txt13客層To.Text)
            Else
                gPara基本(C_客層).blnWhereFlag = False
                gPara基本(C_客層).lngFrom = (txt13客層From.Text)
                gPara基本(C_客層).lngTo = (txt13客層From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'15酒級
        If gudt項目Data(C_酒級).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_酒級).mintToTxtFlag = 1 Then
                ' This item reads the txt14酒級 boxes.
                gPara基本(C_酒級).blnWhereFlag = True
                gPara基本(C_酒級).lngFrom = (txt14酒級From.Text)
                gPara基本(C_酒級).lngTo = (txt14酒級To.Text)
            Else
                gPara基本(C_酒級).blnWhereFlag = False
                gPara基本(C_酒級).lngFrom = (txt14酒級From.Text)
                gPara基本(C_酒級).lngTo = (txt14酒級From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'16レジ番号
        If gudt項目Data(C_レジ番号).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_レジ番号).mintToTxtFlag = 1 Then
                ' Register-number range taken from the txt15 boxes.
                gPara基本(C_レジ番号).blnWhereFlag = True
                gPara基本(C_レジ番号).lngFrom = (txt15レジ番号From.Text)
                gPara基本(C_レジ番号).lngTo = (txt15レジ番号To.Text)
            Else
                gPara基本(C_レジ番号).blnWhereFlag = False
                gPara基本(C_レジ番号).lngFrom = (txt15レジ番号From.Text)
                gPara基本(C_レジ番号).lngTo = (txt15レジ番号From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'17棚番号
        If gudt項目Data(C_棚番号).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_棚番号).mintToTxtFlag = 1 Then
                ' Shelf-number range taken from the txt16 boxes.
                gPara基本(C_棚番号).blnWhereFlag = True
                gPara基本(C_棚番号).lngFrom = (txt16棚番号From.Text)
                gPara基本(C_棚番号).lngTo = (txt16棚番号To.Text)
            Else
                gPara基本(C_棚番号).blnWhereFlag = False
                gPara基本(C_棚番号).lngFrom = (txt16棚番号From.Text)
                gPara基本(C_棚番号).lngTo = (txt16棚番号From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'18機械番号
        If gudt項目Data(C_端末番号).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_端末番号).mintToTxtFlag = 1 Then
                ' The C_端末番号 entry is filled from the txt17端末番号 boxes.
                gPara基本(C_端末番号).blnWhereFlag = True
                gPara基本(C_端末番号).lngFrom = (txt17端末番号From.Text)
                gPara基本(C_端末番号).lngTo = (txt17端末番号To.Text)
            Else
                gPara基本(C_端末番号).blnWhereFlag = False
                gPara基本(C_端末番号).lngFrom = (txt17端末番号From.Text)
                gPara基本(C_端末番号).lngTo = (txt17端末番号From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'19区分
        If gudt項目Data(C_区分).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_区分).mintToTxtFlag = 1 Then
                ' This item reads the txt18区分 boxes.
                gPara基本(C_区分).blnWhereFlag = True
                gPara基本(C_区分).lngFrom = (txt18区分From.Text)
                gPara基本(C_区分).lngTo = (txt18区分To.Text)
            Else
                gPara基本(C_区分).blnWhereFlag = False
                gPara基本(C_区分).lngFrom = (txt18区分From.Text)
                gPara基本(C_区分).lngTo = (txt18区分From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'20振替区分
        If gudt項目Data(C_振替区分).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_振替区分).mintToTxtFlag = 1 Then
                ' This item reads the txt19振替区分 boxes.
                gPara基本(C_振替区分).blnWhereFlag = True
                gPara基本(C_振替区分).lngFrom = (txt19振替区分From.Text)
                gPara基本(C_振替区分).lngTo = (txt19振替区分To.Text)
            Else
                gPara基本(C_振替区分).blnWhereFlag = False
                gPara基本(C_振替区分).lngFrom = (txt19振替区分From.Text)
                gPara基本(C_振替区分).lngTo = (txt19振替区分From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'21伝票番号
        If gudt項目Data(C_伝票番号).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_伝票番号).mintToTxtFlag = 1 Then
                ' Slip-number range; the number is passed on exactly as typed.
                gPara基本(C_伝票番号).blnWhereFlag = True
                gPara基本(C_伝票番号).lngFrom = (txt20伝票番号From.Text)
                gPara基本(C_伝票番号).lngTo = (txt20伝票番号To.Text)
            Else
                gPara基本(C_伝票番号).blnWhereFlag = False
                gPara基本(C_伝票番号).lngFrom = (txt20伝票番号From.Text)
                gPara基本(C_伝票番号).lngTo = (txt20伝票番号From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'22特売
        If gudt項目Data(C_特売).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_特売).mintToTxtFlag = 1 Then
                ' This item reads the txt21特売 boxes.
                gPara基本(C_特売).blnWhereFlag = True
                gPara基本(C_特売).lngFrom = (txt21特売From.Text)
                gPara基本(C_特売).lngTo = (txt21特売To.Text)
            Else
                gPara基本(C_特売).blnWhereFlag = False
                gPara基本(C_特売).lngFrom = (txt21特売From.Text)
                gPara基本(C_特売).lngTo = (txt21特売From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'20委託
        If gudt項目Data(C_委託).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_委託).mintToTxtFlag = 1 Then
                ' This item reads the txt22委託 boxes.
                gPara基本(C_委託).blnWhereFlag = True
                gPara基本(C_委託).lngFrom = (txt22委託From.Text)
                gPara基本(C_委託).lngTo = (txt22委託To.Text)
            Else
                gPara基本(C_委託).blnWhereFlag = False
                gPara基本(C_委託).lngFrom = (txt22委託From.Text)
                gPara基本(C_委託).lngTo = (txt22委託From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'21移動先店舗
        If gudt項目Data(C_移動先店舗).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_移動先店舗).mintToTxtFlag = 1 Then
                ' Destination-store range taken from the txt23 boxes.
                gPara基本(C_移動先店舗).blnWhereFlag = True
                gPara基本(C_移動先店舗).lngFrom = (txt23移動先店舗From.Text)
                gPara基本(C_移動先店舗).lngTo = (txt23移動先店舗To.Text)
            Else
                gPara基本(C_移動先店舗).blnWhereFlag = False
                gPara基本(C_移動先店舗).lngFrom = (txt23移動先店舗From.Text)
                gPara基本(C_移動先店舗).lngTo = (txt23移動先店舗From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'22年月
        If gudt項目Data(C_年月).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_年月).mintToTxtFlag = 1 Then
                ' Year-month values lose their slash in the same way, e.g. "2009/07" to "2009/12"
                ' stores 200907 and 200912.
                gPara基本(C_年月).blnWhereFlag = True
                gPara基本(C_年月).lngFrom = Replace((txt24年月From.Text),"/","")
                gPara基本(C_年月).lngTo = Replace((txt24年月To.Text),"/","")
            Else
                gPara基本(C_年月).blnWhereFlag = False
                gPara基本(C_年月).lngFrom = Replace((txt24年月From.Text),"/","")
                ' A single month "2009/07" gives both ends 200907.
                gPara基本(C_年月).lngTo = Replace((txt24年月From.Text),"/","")
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'23伝票日付
        If gudt項目Data(C_伝票日付).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_伝票日付).mintToTxtFlag = 1 Then
                ' Slip dates follow the same rule as the first date item: slashes are removed and
                ' both boxes are read in range mode.
                gPara基本(C_伝票日付).blnWhereFlag = True
                gPara基本(C_伝票日付).lngFrom = Replace((txt25伝票日付From.Text),"/","")
                gPara基本(C_伝票日付).lngTo = Replace((txt25伝票日付To.Text),"/","")
            Else
                gPara基本(C_伝票日付).blnWhereFlag = False
                gPara基本(C_伝票日付).lngFrom = Replace((txt25伝票日付From.Text),"/","")
                ' A single slip date is stored as equal From and To values.
                gPara基本(C_伝票日付).lngTo = Replace((txt25伝票日付From.Text),"/","")
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'24入荷日付
        If gudt項目Data(C_入荷日付).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_入荷日付).mintToTxtFlag = 1 Then
                ' Arrival dates are handled like the other dates, with slashes stripped from both
                ' boxes.
                gPara基本(C_入荷日付).blnWhereFlag = True
                gPara基本(C_入荷日付).lngFrom = Replace((txt26入荷日付From.Text),"/","")
                gPara基本(C_入荷日付).lngTo = Replace((txt26入荷日付To.Text),"/","")
            Else
                gPara基本(C_入荷日付).blnWhereFlag = False
                gPara基本(C_入荷日付).lngFrom = Replace((txt26入荷日付From.Text),"/","")
                ' A single arrival date is duplicated into To.
                gPara基本(C_入荷日付).lngTo = Replace((txt26入荷日付From.Text),"/","")
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'25発注日付
        If gudt項目Data(C_発注日付).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_発注日付).mintToTxtFlag = 1 Then
                ' Order dates are handled the same way.
                gPara基本(C_発注日付).blnWhereFlag = True
                gPara基本(C_発注日付).lngFrom = Replace((txt27発注日付From.Text),"/","")
                gPara基本(C_発注日付).lngTo = Replace((txt27発注日付To.Text),"/","")
            Else
                gPara基本(C_発注日付).blnWhereFlag = False
                gPara基本(C_発注日付).lngFrom = Replace((txt27発注日付From.Text),"/","")
                ' A single order date is duplicated into To.
                gPara基本(C_発注日付).lngTo = Replace((txt27発注日付From.Text),"/","")
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'26ダミー1
        If gudt項目Data(C_ダミー1).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_ダミー1).mintToTxtFlag = 1 Then
                ' No text box is read for this item: both ends are set to 0 in either mode, so
                ' range and single settings differ only in blnWhereFlag.
                gPara基本(C_ダミー1).blnWhereFlag = True
                gPara基本(C_ダミー1).lngFrom = 0
                gPara基本(C_ダミー1).lngTo = 0
            Else
                ' Switching mintToTxtFlag therefore changes nothing for this item except the flag
                ' itself.
                gPara基本(C_ダミー1).blnWhereFlag = False
                gPara基本(C_ダミー1).lngFrom = 0
                gPara基本(C_ダミー1).lngTo = 0
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
        '27ダミー2
        If gudt項目Data(C_ダミー2).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_ダミー2).mintToTxtFlag = 1 Then
                ' This item reads the txt29ダミー2 boxes and stores them as typed.
                gPara基本(C_ダミー2).blnWhereFlag = True
                gPara基本(C_ダミー2).lngFrom = (txt29ダミー2From.Text)
                gPara基本(C_ダミー2).lngTo = (txt29ダミー2To.Text)
            Else
                gPara基本(C_ダミー2).blnWhereFlag = False
                gPara基本(C_ダミー2).lngFrom = (txt29ダミー2From.Text)
                ' In single mode, the From box is duplicated into To.
                gPara基本(C_ダミー2).lngTo = (txt29ダミー2From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
		'28ダミー3
        If gudt項目Data(C_ダミー3).mintFlag = 1 Then
            '	2009/7/9(木) 追加 ブロック更新修正 START
            If gudt項目Data(C_ダミー3).mintToTxtFlag = 1 Then
                ' This item reads the txt30ダミー3 boxes and stores them as typed.
                gPara基本(C_ダミー3).blnWhereFlag = True
                gPara基本(C_ダミー3).lngFrom = (txt30ダミー3From.Text)
                gPara基本(C_ダミー3).lngTo = (txt30ダミー3To.Text)
            Else
                gPara基本(C_ダミー3).blnWhereFlag = False
                gPara基本(C_ダミー3).lngFrom = (txt30ダミー3From.Text)
                ' This is the last item handled; after it, every item whose mintFlag is 1 has a
                ' fresh From/To pair and flag in gPara基本.
                gPara基本(C_ダミー3).lngTo = (txt30ダミー3From.Text)
            End If
            '	2009/7/9(木) 追加 ブロック更新修正 END
        End If
	End Sub
End Class
