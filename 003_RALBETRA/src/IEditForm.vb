Namespace Model
    ' The jobs a module screen hands to its editor (ufrmTabOne.TFrmEdit): intBH is the record's
    ' system number, 0 for a record not saved yet.
    Public Interface IEditForm
        Function AddData(ByVal blCopy As Boolean) As Boolean
        Function SavData(ByVal intBH As Long) As Boolean
        Function DelData(ByVal intBH As Long) As Boolean
        Function ModData(ByVal intBH As Long) As Boolean
        Function PrtData(ByVal intBH As Long) As Boolean
        Function ImpData(ByVal intBH As Long) As Boolean
        Function ExpData(ByVal intBH As Long, ByVal grdView As DataGridView) As Boolean
        Function FindData(ByVal intBH As Long, Optional ByVal isMain As Boolean = True) As String
        Function SysSetup() As Boolean
        Function SavFormat(ByVal blDel As Boolean, ByVal grdView As DataGridView) As Boolean
        Function RefreshScreen() As Boolean
    End Interface
End Namespace
