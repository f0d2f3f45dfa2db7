' Converts one split definition record into an entry of a shared array, one routine for radio
' button groups and one for general items, with the caller passing the record and the target
' index. Index 0 of each record is never read. A record with one element or none only clears the
' entry's flag and leaves its other fields as they were.
Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

#Region "定数定義"

#End Region

    Private Sub subラジオボタン定義変換処理(ByVal strData() As String, ByVal intIndex As Integer)
        'ラジオボタンデータ項目にセット
        If (strData.Length > 1) Then
            ' Numeric fields go through CInt, which throws on text that is not a number.
            gudtラジオボタン項目Data(intIndex).mintFlag = CInt(strData(1))
            gudtラジオボタン項目Data(intIndex).mstrGbxNm = strData(2)
            ' Positions 3 to 14 are four groups of three (a flag, then two strings), e.g. the
            ' second group is at 6, 7 and 8.
            gudtラジオボタン項目Data(intIndex).mintRbnFlag1 = CInt(strData(3))
            gudtラジオボタン項目Data(intIndex).mstrSumNm1 = strData(4)
            gudtラジオボタン項目Data(intIndex).mstrRbnNm1 = strData(5)
            gudtラジオボタン項目Data(intIndex).mintRbnFlag2 = CInt(strData(6))
            gudtラジオボタン項目Data(intIndex).mstrSumNm2 = strData(7)
            gudtラジオボタン項目Data(intIndex).mstrRbnNm2 = strData(8)
            gudtラジオボタン項目Data(intIndex).mintRbnFlag3 = CInt(strData(9))
            gudtラジオボタン項目Data(intIndex).mstrSumNm3 = strData(10)
            gudtラジオボタン項目Data(intIndex).mstrRbnNm3 = strData(11)
            gudtラジオボタン項目Data(intIndex).mintRbnFlag4 = CInt(strData(12))
            gudtラジオボタン項目Data(intIndex).mstrSumNm4 = strData(13)
            gudtラジオボタン項目Data(intIndex).mstrRbnNm4 = strData(14)
            ' Positions 15 to 18 give X, Y, width and height in that order.
            gudtラジオボタン項目Data(intIndex).mintLocationX = CInt(strData(15))
            gudtラジオボタン項目Data(intIndex).mintLocationY = CInt(strData(16))
            gudtラジオボタン項目Data(intIndex).mintSizeWidth = CInt(strData(17))
            gudtラジオボタン項目Data(intIndex).mintSizeHeight = CInt(strData(18))
        Else
            ' A flag of 0 marks the entry as carrying no definition.
            gudtラジオボタン項目Data(intIndex).mintFlag = 0
        End If

    End Sub

    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intIndex As Integer)
        ' As with radio buttons, at least 19 elements are needed, and positions 1, 11, 17 and 18
        ' stay as strings.
        If (strData.Length > 1) Then
            gudt項目Data(intIndex).mstrName = strData(1)
            gudt項目Data(intIndex).mintFlag = CInt(strData(2))
            gudt項目Data(intIndex).mintKey = CInt(strData(3))
            gudt項目Data(intIndex).mintPosX = CInt(strData(4))
            gudt項目Data(intIndex).mintPosY = CInt(strData(5))
            gudt項目Data(intIndex).mintIndex = CInt(strData(6))
            gudt項目Data(intIndex).mintTabStop = CInt(strData(7))
            gudt項目Data(intIndex).mintHome = CInt(strData(8))
            gudt項目Data(intIndex).mintOrder = CInt(strData(9))
            gudt項目Data(intIndex).mintNoteFlag = CInt(strData(10))
            gudt項目Data(intIndex).mstrNoteContents = strData(11)
            gudt項目Data(intIndex).mintToTxtFlag = CInt(strData(12))
            ' These two range values are converted with CLng rather than CInt, so they can exceed
            ' the Integer range.
            gudt項目Data(intIndex).mlngInitFrom = CLng(strData(13))
            gudt項目Data(intIndex).mlngInitTo = CLng(strData(14))
            gudt項目Data(intIndex).mintNnsMaxByte = CInt(strData(15))
            gudt項目Data(intIndex).mintCopyFlag = CInt(strData(16))
            gudt項目Data(intIndex).mstrMemo1 = strData(17)
            gudt項目Data(intIndex).mstrMemo2 = strData(18)
        Else
            ' Only the flag is reset, so the name and other values stay from any earlier fill.
            gudt項目Data(intIndex).mintFlag = 0
        End If
    End Sub

End Class
