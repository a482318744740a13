''' <summary>
''' Holds window size, position and state, template names, last paths, three checkbox states and a
''' column width. Module1 binary-serializes it as a single config object.
''' </summary>
<Serializable()> _
Public Class Settings
    Public TemplateName As String = ""
    Public TemplateName_Def As String = ""
    Public LastSavePath As String = ""
    Public LastCurrentFile As String = ""
    Public MainSize As Size = New Size(770, 650)
    Public MainLocation As Point = New Point(50, 50)
    Public MainWinStat As Integer = FormWindowState.Normal
    Public MainChk1 As Boolean = True
    Public MainChk2 As Boolean = True
    Public MainChk3 As Boolean = True
    Public colWidth As Integer = 70
End Class
