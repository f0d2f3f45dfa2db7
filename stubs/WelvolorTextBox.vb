' Stand-in for WelvolorTextBox.WelvolorTextBox, the input box of a company control library that
' no package registry serves. Written from its callers in src/ (listed in the README,
' "Layout"). It is an ordinary TextBox that limits its text by the byte count in Shift_JIS:
' NnsMaxByte sets the limit, NnsErrValue tells whether the text breaks it.
' NnsTextBox.NnsTextBox derives from this class, so both names fit the same fields and arrays.

Namespace WelvolorTextBox

    Public Class WelvolorTextBox
        Inherits System.Windows.Forms.TextBox

        Private Shared ReadOnly mencSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        Private mintNnsMaxByte As Integer = 0

        ''' <summary>
        ''' The most Shift_JIS bytes the text may have (0 = no limit).
        ''' A typed character that would go past the limit is refused.
        ''' </summary>
        Public Property NnsMaxByte() As Integer
            Get
                Return mintNnsMaxByte
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                mintNnsMaxByte = value
            End Set
        End Property

        ''' <summary>
        ''' True while the text has more Shift_JIS bytes than NnsMaxByte allows
        ''' (text set by code or pasted can break the limit that typing keeps).
        ''' </summary>
        Public ReadOnly Property NnsErrValue() As Boolean
            Get
                If mintNnsMaxByte <= 0 Then Return False
                Return fncByteCount(Me.Text) > mintNnsMaxByte
            End Get
        End Property

        Private Shared Function fncByteCount(ByVal strText As String) As Integer
            If strText Is Nothing Then Return 0
            Return mencSJIS.GetByteCount(strText)
        End Function

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled Then Exit Sub
            If mintNnsMaxByte <= 0 Then Exit Sub
            '制御文字（BackSpace など）はそのまま通す
            If Char.IsControl(e.KeyChar) Then Exit Sub

            '入力後の文字列で byte 数を調べる（選択部分は置き換えられる）
            Dim strText As String = Me.Text
            Dim intStart As Integer = Math.Min(Me.SelectionStart, strText.Length)
            Dim intLen As Integer = Math.Min(Me.SelectionLength, strText.Length - intStart)
            Dim strNew As String = strText.Remove(intStart, intLen).Insert(intStart, e.KeyChar.ToString())
            If fncByteCount(strNew) > mintNnsMaxByte Then
                e.Handled = True
            End If
        End Sub

    End Class

End Namespace
