' Checks the EvdeLix crypto helpers: keyed encoding round-trips only with the same secret, and the
' hash functions match the standard digests of abc, compared in lower case.
Imports Xunit

Public Class EvdeLixTests

    <Fact>
    Public Sub KeyEncode_KeyDecode_MitEigenemGeheimnis()
        Dim code As String = EvdeLix.Crypto.KeyEncode("12345|22|5", "TestGeheimnis")
        Assert.NotEqual("12345|22|5", code)
        Assert.Equal("12345|22|5", EvdeLix.Crypto.KeyDecode(code, "TestGeheimnis"))
        Assert.Null(EvdeLix.Crypto.KeyDecode(code, "FalschesGeheimnis"))
    End Sub

    <Fact>
    Public Sub MD5_und_SHA1_gegen_bekannte_Werte()
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", EvdeLix.Crypto.MD5Encode("abc").ToLower)
        Assert.Equal("a9993e364706816aba3e25717850c26c9cd0d89d", EvdeLix.Crypto.SHA1Encode("abc").ToLower)
    End Sub

End Class
