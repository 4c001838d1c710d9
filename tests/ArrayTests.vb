''' <summary>
''' Checks that CompanyIDDataArray.xml starts with an XML declaration and CRLF, wraps the inner XML
''' of each element of Any in its own company element with CRLFs around it, and gives an empty
''' companies element when Any is Nothing.
''' </summary>
Public Class ArrayTests

    <Fact>
    Public Sub XmlWrapsTheContentOfEachElementInACompanyElement()
        Dim declaration As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf
        Dim document As New Xml.XmlDocument
        Dim companies As New CompanyIDDataArray
        companies.Any = {document.CreateElement("item"), document.CreateElement("item")}
        companies.Any(0).InnerXml = "<a/>"
        companies.Any(1).InnerXml = "<b/>"
        Assert.Equal(declaration & "<companies><company>" & vbCrLf & "<a />" & vbCrLf & "</company><company>" & vbCrLf & "<b />" & vbCrLf & "</company></companies>", companies.xml)
        companies.Any = Nothing
        Assert.Equal(declaration & "<companies></companies>", companies.xml)
    End Sub
End Class
