''' <summary>
''' Checks XCrypto's hash functions against fixed Base64 results for "abc", and checks how they
''' handle accented and null input.
''' </summary>
Public Class XCryptoTests

    <Fact>
    Public Sub EachCallGivesTheBase64OfItsPublishedDigest()
        Assert.Equal("qZk+NkcGgWq6PiVxeFDCbJzQ2J0=", XCrypto.SHA("abc"))
        Assert.Equal("kAFQmDzST7DWlj99KOF/cg==", XCrypto.MD5("abc"))
        Assert.Equal("ungWv48Bz+pBQUDeXa4iI7ADYaOWF3qctBD/YfIAFa0=", XCrypto.SHA256("abc"))
        Assert.Equal("ywB1P0WjXou1oD1pmsZQBycsMqsO3tFjGotgWkP/W+2AhgcroefMI1i67KE0yCWn", XCrypto.SHA384("abc"))
        Assert.Equal("3a81oZNherrMQXNJriBBMRLm+k6JqX6iCp7u5ktV05ohkpkqJ0/BqDa6PCOj/uu9RU1EI2Q86A4qmslPpUyknw==", XCrypto.SHA512("abc"))
    End Sub

    <Fact>
    Public Sub TextOutsideAsciiKeepsItsOwnHashAndNothingThrows()
        ' Under ASCII encoding é becomes ?, so equal hashes here would mean the accent was lost
        ' before hashing.
        Assert.NotEqual(XCrypto.SHA256("?"), XCrypto.SHA256("é"))
        ' Null input must fail with ArgumentNullException.
        Assert.Throws(Of ArgumentNullException)(Function() XCrypto.SHA256(Nothing))
    End Sub

End Class
