''' <summary>
''' Checks that each service link type maps to its own page under one shared jump address. It also
''' checks that a value outside the enumeration falls back to the same page as BlogTop.
''' </summary>
Public Class modPelvizaServiceSiteTests

    <Fact>
    Public Sub EachLinkTypeGoesToItsPage()
        ' Every expected address is built on this prefix.
        Const Jump As String = "https://www.pdfbatch.example/jump/"
        Assert.Equal(Jump & "PdfBatchTool", GetNavigateURL(ServiceLinkType.Information))
        Assert.Equal(Jump & "PdfBatchTool/manual", GetNavigateURL(ServiceLinkType.OnlineManual))
        Assert.Equal(Jump & "PdfBatchTool/license", GetNavigateURL(ServiceLinkType.License))
        Assert.Equal(Jump & "PdfBatchTool/history", GetNavigateURL(ServiceLinkType.History))
        Assert.Equal(Jump & "_donate", GetNavigateURL(ServiceLinkType.Donate))
        Assert.Equal(Jump & "_payment", GetNavigateURL(ServiceLinkType.Payment))
        Assert.Equal(Jump & "_top", GetNavigateURL(ServiceLinkType.BlogTop))
        Assert.Equal(Jump & "_top", GetNavigateURL(CType(99, ServiceLinkType)))
    End Sub

End Class
