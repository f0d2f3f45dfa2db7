' Stand-in for NnsTextBox.NnsTextBox, the input box of a company control library that no package
' registry serves. Written from its callers in src/ (listed in the README, "Layout").
' It is the same box as WelvolorTextBox.WelvolorTextBox under a second name: the form keeps
' NnsTextBoxes in fields and arrays typed WelvolorTextBox, so this name derives from that one.

Namespace NnsTextBox

    Public Class NnsTextBox
        Inherits Global.WelvolorTextBox.WelvolorTextBox

    End Class

End Namespace
