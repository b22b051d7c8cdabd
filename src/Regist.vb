Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Registration of paid users. 登録 asks for the key issued after payment. A key that checks out
''' stores a value tied to AppID in My.Settings.Regist, which IsRegisted then reads.
''' </summary>
Module Regist
    Public AppID As String = ""
    Public Title As String = ""

    ' SHA-256 of AppID followed by the key issued after payment.
    Private Const KeyHash As String = "A42C5CFC13AD8CBC1AECE3016D7251204984AD9ADCF6E4F8D6C1C6B56AA4EC03"

    Public ReadOnly Property IsRegisted As Boolean
        Get
            Return My.Settings.Regist = Hash(AppID)
        End Get
    End Property

    ''' <summary>
    ''' An empty answer or Cancel changes nothing. A wrong key only gets a message.
    ''' </summary>
    Public Sub c()
        Dim key As String = InputBox("登録キー", Title)
        If key = "" Then Exit Sub

        If Hash(AppID & key) = KeyHash Then
            RegistOK()
            MsgBox("登録しました。", MsgBoxStyle.OkOnly, Title)
        Else
            MsgBox("登録キーが違います。", MsgBoxStyle.OkOnly, Title)
        End If
    End Sub

    Public Sub RegistOK()
        My.Settings.Regist = Hash(AppID)
        My.Settings.Save()
    End Sub

    Private Function Hash(ByVal s As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(s))).Replace("-", "")
        End Using
    End Function
End Module
