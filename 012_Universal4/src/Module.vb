' Module, die Dateien importieren, ohne einen ihrer Member zu verwenden. Sie bleiben leer.
' Hier steht kein Namespace Windows und kein Typ Crypto: beide verdeckten bei den Aufrufern
' System.Windows.Forms bzw. EvdeLix.Crypto.

Public Module MsgBox
End Module

Public Module Helfer
End Module

Public Module [Global]
End Module

Public Module Enumerations
End Module

Public Module modUniversal
End Module

Public Module modCrypto
End Module
