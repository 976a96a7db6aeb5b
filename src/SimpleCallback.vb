''' <summary>
''' A Sub with no parameters; 計算式の変数置換 casts its lambda to it.
''' </summary>
Public Delegate Sub SimpleCallback()
