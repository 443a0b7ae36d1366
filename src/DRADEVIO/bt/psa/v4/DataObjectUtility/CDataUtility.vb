Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device
Imports System.Reflection

Namespace Global.DRADEVIO.bt.psa.v4.DataObjectUtility
''' <summary>
''' Data操作に関するstaticメソッドを集めたクラス
''' </summary>
''' <remarks></remarks>
Public Class CDataUtility

    ''' <summary>
    ''' XPathスタイルのパスを元に、Val設定可能な文字列内容を取得する<br/>
    ''' 取得できない場合は空文字を返し、例外を隠しているので<br/>
    ''' パスに誤りがないかは別途注意すること
    ''' </summary>
    ''' <param name="target"></param>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetValueByPath(ByVal target As Object, ByVal path As String) As String

        '末端まで達しているかでまず条件分岐する
        Dim index As Integer = path.IndexOf(".")
        '現在の深さでターゲットとするプロパティ
        Dim prop As PropertyInfo
        '現在の深さでの値
        Dim value As Object
        '現在の深さでのプロパティ名称
        Dim propName As String

        ' A path without a dot names a property of target directly. For example, "Version.Major"
        ' reads Version here, then recurses with "Major".
        If index = -1 Then
            propName = path
        Else
            propName = path.Substring(0, index)
        End If

        Try
            'ターゲットの持つPropertyInfo取得
            Dim targetType As Type = target.GetType()
            ' GetProperty returns Nothing for an unknown or non-public name. The GetValue call
            ' then throws, and the Catch below returns an empty string, as it also does for a
            ' Nothing target.
            prop = targetType.GetProperty(propName)

            '一つ深い階層の値を取得
            value = prop.GetValue(target, Nothing)

            '取得した値がnullなら空文字を返す
            If value Is Nothing Then
                Return ""
            End If

            ' A String-typed property or the last name of the path ends the walk. Any other type
            ' recurses into its value with the rest of the path.
            If index = -1 OrElse prop.PropertyType.Name.Equals("String") Then
                Return Convert.ToString(value)
            Else
                'まだ目的の深さに到達していないので再帰
                Dim nextPath As String = path.Substring(index + 1)
                Return GetValueByPath(value, nextPath)
            End If

        Catch ex As Exception
        End Try

        '例外が起きた場合に空文字を返す
        Return ""

    End Function

    ''' <summary>
    ''' ByteArrayにConvert可能な16進数表現の文字列から<br/>
    ''' Mimeデータを作成し返す
    ''' </summary>
    ''' <param name="source">16進数表現の文字列</param>
    ''' <returns>Mimeデータ</returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertHexDataToMimeData(ByVal source As String) As String

        Try
            Dim strByte As Byte() = hexStringToByteArray(source)
            Dim strMime As String = Convert.ToBase64String(strByte)

            Return strMime

        Catch ex As Exception
        End Try

        Return ""

    End Function

    Public Shared Function hexStringToByteArray(ByVal hexString As String) As Byte()

        ' An odd-length input returns Nothing. ConvertHexDataToMimeData then fails in
        ' ToBase64String and returns an empty string.
        If (hexString.Length() Mod 2) <> 0 Then
            Return Nothing
        End If

        ' Two hex digits make one byte. For example, "0AFF" has length 4 and gives 2 bytes, 0x0A
        ' and 0xFF. An empty string gives an empty array.
        Dim arraySize As Integer = Convert.ToInt32(hexString.Length() / 2)

        Dim returnArray(arraySize - 1) As Byte
        Dim ind As Integer

        For ind = 0 To arraySize - 1
            ' Each pair is parsed without a "0x" prefix, and a non-hex character throws
            ' FormatException.
            returnArray(ind) = Byte.Parse(hexString.Substring(ind * 2, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
        Next

        Return returnArray

    End Function

End Class
End Namespace
