' Builds signed request URLs for a product advertising web service, using HMAC-SHA256. A caller
' passes either a raw query string, which GetParametersAsDictionary splits and decodes into a
' dictionary, or a dictionary directly. BuildSignedUrl sorts the parameters ordinally through
' ParameterNameComparer and adds the access key id and a current UTC timestamp. It then turns them
' into a query string with CanonicalizedQueryString, signs a four-line text built around it, and
' appends the percent-encoded Base64 signature. The constructor creates the HMAC once from the
' UTF-8 bytes of the secret key, and every later call reuses it.
Imports System.Text
Imports System.Security.Cryptography
Imports System.Web


Namespace AmazonProductAdvtApi


    ''' <summary>
    ''' Amazon商品広告(Product Advertising)APIにアクセスするためのURIを作成します。
    ''' </summary>
    ''' <remarks>
    ''' <para>
    ''' <c>SignedRequestBuilder</c>クラスは、Amazon商品広告(<a href="https://affiliate-program.amazon.com/gp/advertising/api/detail/main.html">Product Advertising API</a>)にアクセスするためのURIを作成します。
    ''' </para>
    ''' </remarks>
    ''' <seealso href="https://affiliate-program.amazon.com/gp/advertising/api/detail/main.html">Amazon Product Advertising API</seealso>
    Partial Friend Class SignedRequestBuilder
        ' Signatureの作成に使用するアルゴリズム
        Private m_hmac As HMAC

        ' Product Advertising APIへリクエストを送る宛先サーバー
        Private m_requestDestinationServer As String

        ' メソッド(常にGET)
        Private Const HttpMethod As String = "GET"

        ' 署名時のAWSAccessKeyId
        Private m_AWSAccessKeyId As String

        ' 署名時のSecretKey
        Private m_SecretAccessKey As Byte()

        ' URIのパス
        Private Const ServicePath As String = "/onca/xml"

        ''' <summary>
        ''' <c>SignedRequestBuilder</c>オブジェクトの新しいインスタンスを初期化します
        ''' </summary>
        ''' <param name="awsAccessKeyId">
        ''' <para>
        ''' AWSで発行されたAWSAccessKeyId
        ''' </para>
        ''' </param>
        ''' <param name="secretKey">
        ''' <para>
        ''' AWSで発行されたSecretKey
        ''' </para>
        ''' </param>
        ''' <param name="destinationServer">
        ''' <para>
        ''' 署名付きURIによるリクエスト先のサーバー。
        ''' 日本の場合、<em>ecs.amazonaws.jp</em>
        ''' </para>
        ''' </param>
        Public Sub New(ByVal awsAccessKeyId As String, ByVal secretKey As String, ByVal destinationServer As String)
            ' The host is lowercased once here, so the signed text and the URL built later both
            ' carry exactly the same host string.
            Me.m_requestDestinationServer = destinationServer.ToLower()
            Me.m_AWSAccessKeyId = awsAccessKeyId
            Me.m_SecretAccessKey = Encoding.UTF8.GetBytes(secretKey)
            ' 署名の作成に使用する
            Me.m_hmac = New HMACSHA256(Me.m_SecretAccessKey)
        End Sub
        ''' <summary>
        ''' 署名付きのURIを作成します
        ''' </summary>
        ''' <param name="unsignedParameters">
        ''' <para>
        ''' クエリパラメータ
        ''' </para>
        ''' <para>
        ''' "Parameter", "Value"の形式でなくてはならない
        ''' </para>
        ''' </param>
        ''' <returns>URI</returns>
        ''' <remarks>
        ''' <para>
        ''' <c>SignedRequestBuilder</c>クラスを使用して作成されたURIは、Amazon Web Services(AWS)によって、正当なリクエストとして処理されます。
        ''' </para>
        ''' </remarks>
        Public Function BuildSignedUrl(ByVal unsignedParameters As IDictionary(Of String, String)) As String

            ' GETリクエストにより、クエリーストリングとして、
            ' パラメーターを送信する際には、必ずアルファベット順にソートしておく必要がある。
            Dim comparer As New ParameterNameComparer()

            ' Copying into a SortedDictionary with an ordinal comparer orders keys by character
            ' code, not by culture, so "Zeta" sorts before "alpha". Duplicate names cannot arise
            ' because the source is already a dictionary.
            Dim sortedMap As New SortedDictionary(Of String, String)(unsignedParameters, comparer)

            ' 毎回のリクエストごとに更新されるパラメーターを追加する
            sortedMap.Item("AWSAccessKeyId") = Me.m_AWSAccessKeyId
            ' Assigning through Item overwrites any AWSAccessKeyId or Timestamp the caller
            ' supplied, so each URL carries this instance's key and the time of this call.
            sortedMap.Item("Timestamp") = Me.GetTimestamp()

            ' クエリーストリングを作成する
            Dim canonicalizedQueryString As String = Me.CanonicalizedQueryString(sortedMap)

            ' リクエスト先にわたす、署名付きのURIを作成する
            ' 必要な情報を整理した文字列を作成する
            ' 文字列は以下の通り作成する
            ' 1行目： "GET"を追加する
            ' 2行目： リクエスト先のサーバ。AWSのwebサービス(product advertising API)の場合、ecs.amazonaws.jp
            ' 3行目： リクエスト先のパス。webサービスであれば、"/onca/xml"
            ' 4行目： 整理したクエリーストリング
            Dim stringToSign As String

            Dim stringToSignBuilder As New StringBuilder()

            ' The four parts are joined by a bare LF, not CRLF. The host and path must be the same
            ' ones appended to the URL below, because any difference in the signed text gives a
            ' different HMAC.
            stringToSignBuilder.Append(HttpMethod).Append(vbLf).Append(Me.m_requestDestinationServer).Append(vbLf).Append(ServicePath).Append(vbLf).Append(canonicalizedQueryString)

            stringToSign = stringToSignBuilder.ToString()

            ' 文字列を符号化する
            Dim bytesToSign As Byte() = Encoding.UTF8.GetBytes(stringToSign)

            ' 文字列にハッシュをかけて、ハッシュ値を作成する
            Dim hashBytes As Byte() = Me.m_hmac.ComputeHash(bytesToSign)

            ' Base64にエンコードする
            Dim base64 As String = Convert.ToBase64String(hashBytes)

            ' 署名付きのURIを作成する
            Dim urlBuilder As New StringBuilder()
            ' The query string is appended exactly as it was signed. Signature comes last and is
            ' not sorted in, since it is not part of the signed text. Base64 output can contain
            ' "+", "/" and "=", which PercentEncodeRfc3986 turns into %2B, %2F and %3D.
            urlBuilder.Append("http://").Append(Me.m_requestDestinationServer).Append(ServicePath).Append("?").Append(canonicalizedQueryString).Append("&Signature=").Append(Me.PercentEncodeRfc3986(base64))


            Return urlBuilder.ToString()
        End Function

        ''' <summary>
        ''' 署名付きのURLを作成します。
        ''' </summary>
        ''' <param name="queryString">クエリーストリング</param>
        ''' <returns>URL</returns>
        Public Function BuildSignedUrl(ByVal queryString As String) As String

            ' Both overloads meet here: the string form is only parsed and handed on, so sorting,
            ' stamping and signing happen in one place.
            Dim dictionary As IDictionary(Of String, String) = Me.GetParametersAsDictionary(queryString)

            Return Me.BuildSignedUrl(dictionary)

        End Function

        ''' <summary>
        ''' GMT(世界標準時)の現在時刻をタイムスタンプ形式で返します
        ''' </summary>
        Private Function GetTimestamp() As String

            ' In this custom format "T" and "Z" are not specifiers and are copied literally, so
            ' 14:05:09 UTC is written as T14:05:09Z after the date.
            Return DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ")

        End Function

        ''' <summary>
        ''' RFC3986の規則に基づき、整理し、処理しやすい状態にします。
        ''' </summary>
        ''' <param name="stringValue">符号化する文字列</param>
        ''' <returns>整理された文字列</returns>
        ''' <remarks>
        ''' Product Advertising APIへのリクエストはHMAC-SHA256ハッシュ関数で署名するため、
        ''' その際に使用されるクエリーストリングはRFC3986に準拠して整理されなくてはなりません
        ''' </remarks>
        Private Function PercentEncodeRfc3986(ByVal stringValue As String) As String

            stringValue = HttpUtility.UrlEncode(stringValue, Encoding.UTF8)
            ' UrlEncode writes spaces as "+" and hex in lowercase, and leaves ' ( ) * ! unescaped.
            ' This chain escapes those five characters, restores "~" from %7e and turns "+" into
            ' %20. A literal plus in the input has already become %2b, so only encoded spaces are
            ' affected by the last replacement.
            stringValue = stringValue.Replace("'", "%27").Replace("(", "%28").Replace(")", "%29").Replace("*", "%2A").Replace("!", "%21").Replace("%7e", "~").Replace("+", "%20")

            Dim sbuilder As New StringBuilder(stringValue)
            ' Uppercases the two hex digits after each "%", so "%2f" becomes "%2F" while already
            ' uppercase escapes such as "%2A" stay as they are.
            For i As Integer = 0 To sbuilder.Length - 1
                If sbuilder(i) = "%"c Then
                    sbuilder(i + 1) = Char.ToUpper(sbuilder(i + 1))
                    sbuilder(i + 2) = Char.ToUpper(sbuilder(i + 2))
                End If
            Next i
            Return sbuilder.ToString()

        End Function

        ''' <summary>
        ''' クエリーストリングをディクショナリオブジェクトに変換します
        ''' </summary>
        ''' <param name="queryString">クエリーストリング</param>
        ''' <returns>ディクショナリ</returns>
        ''' <remarks>
        ''' パラメーターの取得には<c>HttpRequest</c>クラスは使用しません。
        ''' 理由として
        ''' <list type="bullets">
        '''<item>
        '''<description>
        ''' クエリーストリングは自由に改変できます。
        ''' </description>
        '''</item>
        ''' <item>
        '''<description>改変し、動作を確認する際に、ASP.net以外の環境で動作確認するのは無駄な作業です。</description>
        '''</item>
        ''' </list>
        ''' </remarks>
        Private Function GetParametersAsDictionary(ByVal queryString As String) As IDictionary(Of String, String)

            ' Assignment through Item means that when a name repeats, the last occurrence wins.
            Dim map As New Dictionary(Of String, String)()

            ' A doubled or trailing "&" yields empty entries, which the length check skips.
            Dim pairs As String() = queryString.Split("&"c)
            For Each pair As String In pairs
                If pair.Length < 1 Then
                    Continue For
                End If

                ' Limiting the split to two parts keeps further "=" signs in the value, so "a=b=c"
                ' gives name "a" and value "b=c". Decoding after splitting means an encoded %26 or
                ' %3D inside a token does not create extra pairs.
                Dim tokens As String() = pair.Split(New Char() {"="c}, 2)
                For index As Integer = 0 To tokens.Length - 1
                    tokens(index) = HttpUtility.UrlDecode(tokens(index), Encoding.UTF8)
                Next index
                ' A single token means the pair had no "=", so "Keywords" becomes name "Keywords"
                ' with an empty value.
                Select Case tokens.Length
                    Case 1
                        If pair(0) = "="c Then
                            map.Item("") = tokens(0)
                        Else
                            map.Item(tokens(0)) = ""
                        End If
                    Case 2
                        ' A pair with an empty name, such as "=abc", is dropped, while "Keywords="
                        ' keeps its name with an empty value.
                        If Not String.IsNullOrEmpty(tokens(0)) Then
                            map.Item(tokens(0)) = tokens(1)
                        End If
                End Select
            Next pair

            Return map
        End Function

    End Class

    ''' <summary>
    ''' Compares names by UTF-16 code unit through String.CompareOrdinal, independent of the current
    ''' culture.
    ''' </summary>
    Friend Class ParameterNameComparer
        Implements IComparer(Of String)
        Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
            Return String.CompareOrdinal(x, y)
        End Function
    End Class

End Namespace
