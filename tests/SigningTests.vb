Imports System.Security.Cryptography
Imports System.Text
Imports Amazer.AmazonProductAdvtApi

''' <summary>The signed request that the fetch (J2) sends.</summary>
Public Class SigningTests

    <Fact>
    Public Sub SignedUrlHasSortedEncodedParametersAndTheSignatureLast()
        Dim builder As New SignedRequestBuilder("AKIDTEST", "SECRETTEST", "ECS.amazonaws.jp")
        ' The parameters are given unsorted and contain a space, parentheses, an asterisk and a
        ' tilde, so both sorting and encoding are tested.
        Dim url As String = builder.BuildSignedUrl("Operation=ItemLookup&b=x y&AssociateTag=a(1)*~&ItemId=4101010013")

        Dim query As String = url.Substring(url.IndexOf("?"c) + 1)
        Dim pairs As String() = query.Split("&"c)
        ' Names are in ordinal order, so uppercase names come before 'b'; the builder adds
        ' AWSAccessKeyId and Timestamp and appends Signature last, outside the sort.
        Assert.Equal({"AWSAccessKeyId", "AssociateTag", "ItemId", "Operation", "Timestamp", "b", "Signature"}, pairs.Select(Function(p) p.Split("="c)(0)).ToArray())
        ' '(', ')' and '*' are percent-encoded, but '~' is unreserved and kept.
        Assert.Contains("&AssociateTag=a%281%29%2A~&", query)
        Assert.Contains("&b=x%20y&", query)
        Assert.Matches("&Timestamp=\d{4}-\d\d-\d\dT\d\d%3A\d\d%3A\d\dZ&", query)
        Assert.StartsWith("http://ecs.amazonaws.jp/onca/xml?", url)

        Dim signed As String = query.Substring(0, query.LastIndexOf("&Signature="))
        ' The signature is recomputed over everything before &Signature, with the host lowercased.
        Dim expected As String = Convert.ToBase64String(New HMACSHA256(Encoding.UTF8.GetBytes("SECRETTEST")).ComputeHash(Encoding.UTF8.GetBytes("GET" & vbLf & "ecs.amazonaws.jp" & vbLf & "/onca/xml" & vbLf & signed)))
        ' Base64 can contain +, / and =, so the signature appears escaped in the URL.
        Assert.Equal(Uri.EscapeDataString(expected), pairs.Last().Substring("Signature=".Length))
    End Sub
End Class
