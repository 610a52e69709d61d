Imports System.Text

Namespace AmazonProductAdvtApi

    Partial Friend Class SignedRequestBuilder

        ''' <summary>
        ''' ソート済みのパラメーターから、署名と送信に使うクエリーストリングを作成します
        ''' </summary>
        ''' <param name="sortedParamMap">名前順にソートされたパラメーター</param>
        ''' <returns>名前=値を"&amp;"でつないだ文字列。名前と値はRFC3986で符号化する</returns>
        Private Function CanonicalizedQueryString(ByVal sortedParamMap As SortedDictionary(Of String, String)) As String
            ' Pairs come out in the dictionary's key order, so the query is canonical only if the
            ' caller's comparer sorts names as the signature requires.
            Dim builder As New StringBuilder()
            For Each pair As KeyValuePair(Of String, String) In sortedParamMap
                ' '&' goes before every pair but the first, so an empty map gives an empty string
                ' with no stray separator.
                If builder.Length > 0 Then builder.Append("&")
                builder.Append(Me.PercentEncodeRfc3986(pair.Key)).Append("=").Append(Me.PercentEncodeRfc3986(pair.Value))
            Next pair
            Return builder.ToString()
        End Function

    End Class

End Namespace
