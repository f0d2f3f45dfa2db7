' Stand-in for the monitor form of cls共通処理 (gFrmモニター明細), a company library that no
' package registry serves. Its one caller, Load in mFrmSYOHN_Out.Load.vb, only hands it the
' connection; the program never shows it.

Imports Mono.Data.Sqlite

Namespace cls共通処理

    Public Class Frmモニター明細
        Inherits Form

        Public gcnnMate As SqliteConnection

    End Class

End Namespace
