Imports System.IO
Imports System.Xml
Imports System.IO.Ports
Imports System.ServiceModel
Imports Newtonsoft.Json
Imports RestSharp

Public Class clsXML
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Builds one HTML block per feed: a heading with the feed address, the rendered items, then a
    ''' horizontal rule. The address is HTML-encoded so characters such as &amp; or &lt; in a query
    ''' string show as text and do not become markup. Network or XML errors from the item reader are
    ''' not caught, so they reach the caller and no partial block is returned.
    ''' </summary>
    Public Function ReadRss(ByVal rssURL As String) As String

        Return "<font size=5><b>Site: " & System.Net.WebUtility.HtmlEncode(rssURL) & "</b></font><br />" & ProcessRSSItem(rssURL) & "<hr />"
    End Function

    ''' <summary>
    ''' Downloads the feed synchronously and turns each RSS item into a paragraph with a linked
    ''' title followed by its description. Items are appended in document order, and an empty string
    ''' comes back when the feed has no matching items.
    ''' </summary>
    Private Function ProcessRSSItem(ByVal rssURL As String) As String
        Dim resultstring As String = ""
        ' The response stream is read straight into the XmlDocument. A failed request or an HTTP
        ' error status throws here, before anything is parsed.
        Dim rssFeedStream As Stream = System.Net.WebRequest.Create(rssURL).GetResponse().GetResponseStream()

        Dim doc As New XmlDocument

        doc.Load(rssFeedStream)
        ' The stream is closed only after Load has read all of it. Closing it earlier would leave
        ' the parser with a truncated document.
        rssFeedStream.Close()

        ' This relative path from the document node matches only a root element named rss, so a
        ' feed with any other root, such as an Atom feed, yields zero items and an empty result.
        Dim NodeList As XmlNodeList = doc.SelectNodes("rss/channel/item")
        Dim titleText As String = ""
        Dim linkText As String = ""
        Dim descriptionText As String = ""

        ' Each of the three fields is reassigned on every pass, either from its child node or to
        ' "". A missing element therefore never inherits the previous item's text.
        For i As Integer = 0 To NodeList.Count - 1

            ' SelectSingleNode returns the first matching child or Nothing. If an item has several
            ' title elements, only the first one is used.
            Dim node As XmlNode = NodeList.Item(i).SelectSingleNode("title")

            If node IsNot Nothing Then
                titleText = node.InnerText

            Else
                titleText = ""
            End If

            node = NodeList.Item(i).SelectSingleNode("link")

            If node IsNot Nothing Then
                linkText = node.InnerText
            Else
                linkText = ""
            End If

            node = NodeList.Item(i).SelectSingleNode("description")

            If node IsNot Nothing Then
                descriptionText = node.InnerText
            Else
                descriptionText = ""
            End If

            ' Every value is HTML-encoded, including the link placed inside a single-quoted
            ' attribute; WebUtility encodes ' as &#39;, so a quote in the URL cannot end the
            ' attribute early. For example, the title "A&B" is written as "A&amp;B".
            resultstring = resultstring + "<p><b><a href='" + System.Net.WebUtility.HtmlEncode(linkText) + "' target='new'>" & System.Net.WebUtility.HtmlEncode(titleText) & "</a></b><br/>" & System.Net.WebUtility.HtmlEncode(descriptionText) & " "

        Next

        Return resultstring

    End Function

    ''' <summary>
    ''' Parses XML text and writes to the console one line for each element that has a gender
    ''' attribute. No table is built, so the returned value is Nothing on every path.
    ''' </summary>
    Public Function ReadXMLFromString(ByVal sStr As String) As DataTable
        Dim doc As New XmlDocument
        ' LoadXml throws XmlException when the text is not well-formed, and in that case nothing
        ' is printed.
        doc.LoadXml(sStr)
        ' MsgBox blocks until the user dismisses it, so this method needs an interactive session
        ' to get past this line.
        MsgBox(doc.OuterXml)
        ' The descendant axis finds elements at any depth, not just children of the root.
        Dim sNodeList As XmlNodeList = doc.SelectNodes("//*[@gender]")
        For Each Nde As XmlNode In sNodeList
            Dim Gender As String = Nde.Attributes.GetNamedItem("gender").Value
            ' The first two child nodes are taken by position, and text or whitespace nodes count
            ' as children too. If an element has fewer than two children, Item returns Nothing and
            ' reading InnerText throws. For example, <p gender="f"><a>x</a><b>y</b></p> prints
            ' "Gender: f FirstName: x LastName: y".
            Dim FirstName As String = Nde.ChildNodes.Item(0).InnerText
            Dim LastName As String = Nde.ChildNodes.Item(1).InnerText
            Console.Write("Gender: " + Gender + " FirstName: " + FirstName + " LastName: " + LastName)
            Console.Write(ControlChars.CrLf)
        Next


        Return Nothing
    End Function

    ''' <summary>
    ''' Streams through a file node by node, prints each node type it recognises with its name, then
    ''' prints the totals. The returned string is always empty; all output goes to the console.
    ''' </summary>
    Public Function ReadXML() As String

        Dim textReader As XmlTextReader = New XmlTextReader(" C:\\books.xml")
        ' Without a resolver, references to external DTDs or entities are not fetched while
        ' reading.
        textReader.XmlResolver = Nothing

        ' VB initialises Integer locals to 0, so each counter starts at zero without an explicit
        ' assignment.
        Dim nCountDocumentTypes As Integer
        Dim nCountDocuments As Integer
        Dim nCountDeclarations As Integer
        Dim nCountComments As Integer
        Dim nCountAttributes As Integer
        Dim nCountEntities As Integer
        Dim nCountElements As Integer
        Dim nCountWhiteSpace As Integer

        ' Read advances one node at a time and returns False at end of input. A malformed document
        ' throws partway through, after some lines have already been printed.
        While textReader.Read()
            Dim nodeType As XmlNodeType = textReader.NodeType
            If nodeType = XmlNodeType.XmlDeclaration Then
                Console.WriteLine("Declaration:" + textReader.Name.ToString())
                nCountDeclarations = nCountDeclarations + 1
            End If
            If nodeType = XmlNodeType.Comment Then
                Console.WriteLine("Comment:" + textReader.Name.ToString())
                nCountComments = nCountComments + 1
            End If
            If nodeType = XmlNodeType.Attribute Then
                Console.WriteLine("Attribute:" + textReader.Name.ToString())
                nCountAttributes = nCountAttributes + 1
            End If
            ' Only start tags count as elements. End tags are a separate node type, so <a></a>
            ' adds one, not two.
            If nodeType = XmlNodeType.Element Then
                Console.WriteLine("Element:" + textReader.Name.ToString())
                nCountElements = nCountElements + 1
            End If
            If nodeType = XmlNodeType.Entity Then
                Console.WriteLine("Entity:" + textReader.Name.ToString())
                nCountEntities = nCountEntities + 1
            End If
            If nodeType = XmlNodeType.Entity Then
                Console.WriteLine("Entity:" + textReader.Name.ToString())
                nCountDocumentTypes = nCountDocumentTypes + 1
            End If
            If nodeType = XmlNodeType.DocumentType Then
                Console.WriteLine("Document:" + textReader.Name.ToString())
                nCountDocuments = nCountDocuments + 1
            End If
            ' Whitespace nodes have an empty Name, so these lines print just the label.
            If nodeType = XmlNodeType.Whitespace Then
                Console.WriteLine("WhiteSpace:" + textReader.Name.ToString())
                nCountWhiteSpace = nCountWhiteSpace + 1
            End If
        End While

        ' The totals are printed only after the whole file has been read, so they cover every
        ' node.
        Console.WriteLine("Total Comments:" + nCountComments.ToString())
        Console.WriteLine("Total Attributes:" + nCountAttributes.ToString())
        Console.WriteLine("Total Elements:" + nCountElements.ToString())
        Console.WriteLine("Total Entity:" + nCountEntities.ToString())
        Console.WriteLine("Total Process Instructions:" + nCountDocumentTypes.ToString())
        Console.WriteLine("Total Declaration:" + nCountDeclarations.ToString())
        Console.WriteLine("Total DocumentType:" + nCountDocuments.ToString())
        Console.WriteLine("Total WhiteSpaces:" + nCountWhiteSpace.ToString())


        Return ""
    End Function

End Class
#Region "'----------------3000Ahra Web Service Class-------------------"
#Region "-Response class: <ErrorHandler>"

''' <summary>
''' Result record returned by each SOAP call below, deserialized from the response. Callers inspect
''' ExceptionType and the message fields to decide whether a call succeeded.
''' </summary>
Public Class ErrorHandler
    ''' <summary>
    ''' Success is 0 and problems are negative: -1 for a warning and -2 for an error.
    ''' </summary>
    Public Enum ExceptionTypes
        Successfull = 0
        Warning = -1
        [Error] = -2
    End Enum
    Public DbEngineLastError As String = "" 'This Value Should Be Checked Just In Special cases like Error & Or Warning
    Public ForeignProgramErrorCode As String = ""
    Public ForeignProgramMessage As String = "" 'This information Should Be Sent To service Administrator
    Public ExceptionType As ExceptionTypes
    Public ExceptionCode As String
    Public ReturnValue As String
    Public ReturnValue2 As String
    ''' <summary>
    ''' Array-valued result, used alongside the single ReturnValue and ReturnValue2 strings.
    ''' </summary>
    Public aReturnValue() As String
    Public ErrorNo As Long
    Public PersianErrorMessage As String
    Public EnglishErrorMessage As String
    Public ErrorOwner As String
    Public ErrorProgram As String
    Public ErrorMethod As String
End Class
#End Region

#Region "-Web service: <IWebService>-"

''' <summary>
''' The binding name and namespace are used when matching the SOAP messages produced by the methods
''' below.
''' </summary>
<System.Web.Services.WebServiceBinding(Name:="Mehr", Namespace:="http://tempuri.org/")> _
Public Class IWebService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Configures the client from application settings. The keys ProxyAddress, ProxyUsername,
    ''' ProxyPassword and CallWebService must all be present, because Trim on a missing setting
    ''' throws NullReferenceException.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Dim myProxy As New System.Net.WebProxy()
        Dim mySetting = System.Configuration.ConfigurationManager.AppSettings
        Dim ProxyAddress As String = System.Configuration.ConfigurationManager.AppSettings("ProxyAddress").Trim()
        Dim ProxyUsername As String = System.Configuration.ConfigurationManager.AppSettings("ProxyUsername").Trim()
        Dim ProxyPassword As String = System.Configuration.ConfigurationManager.AppSettings("ProxyPassword").Trim()
        ' A proxy is set only when an address is configured. With a blank address the client keeps
        ' its default proxy behaviour and the username and password are ignored.
        If Not String.IsNullOrEmpty(ProxyAddress) Then
            myProxy.Address = New Uri(ProxyAddress)
            ' The credentials are attached even when the username or password is blank.
            myProxy.Credentials = New System.Net.NetworkCredential(ProxyUsername, ProxyPassword)
            Me.Proxy = myProxy
        End If

        Dim sUrl As String = ""
        ' Me.Url sets the endpoint that every later Invoke posts to, so it must be assigned before
        ' any call is made.
        sUrl = System.Configuration.ConfigurationManager.AppSettings("CallWebService").Trim()
        Me.Url = sUrl


    End Sub


    ''' <summary>
    ''' The SOAP action header and the literal, wrapped style must match the server's contract.
    ''' Changing the action string makes the server fail to route the request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SendSms(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cMobileNo As String, ByVal nRecieveType As Integer) As ErrorHandler
        ' Invoke serializes the array by position against this method's parameter list, so the
        ' array order must match the signature exactly. The first element of the returned array is
        ' the deserialized return value.
        Dim results() As Object = Me.Invoke("SendSms", New Object() {cDomainName, cUserName, cPassword, cBody, cMobileNo, nRecieveType})
        Return CType(results(0), ErrorHandler)
    End Function

    ''' <summary>
    ''' Convenience overload that fills nRecieveType with 1.
    ''' </summary>
    Public Function SendSms(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cMobileNo As String) As ErrorHandler
        Return Me.SendSms(cDomainName, cUserName, cPassword, cBody, cMobileNo, 1)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSmsInSpecificTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SendSmsInSpecificTime(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cMobileNo As String, ByVal cFromNumber As String, ByVal nRecieveType As Integer, ByVal m_SchedulDate As String) As ErrorHandler
        Dim results() As Object = Me.Invoke("SendSmsInSpecificTime", New Object() {cDomainName, cUserName, cPassword, cBody, cMobileNo, cFromNumber, nRecieveType, m_SchedulDate})
        Return CType(results(0), ErrorHandler)
    End Function
    ''' <summary>
    ''' Same call with the receive type defaulted to 1.
    ''' </summary>
    Public Function SendSmsInSpecificTime(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cMobileNo As String, ByVal cFromNumber As String, ByVal m_SchedulDate As String) As ErrorHandler
        Return Me.SendSmsInSpecificTime(cDomainName, cUserName, cPassword, cBody, cMobileNo, cFromNumber, 1, m_SchedulDate)
    End Function
    ''' <summary>
    ''' Sends with receive type 1 and Nothing as the schedule date.
    ''' </summary>
    Public Function SendSmsInSpecificTime(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cMobileNo As String, ByVal cFromNumber As String) As ErrorHandler
        Return Me.SendSmsInSpecificTime(cDomainName, cUserName, cPassword, cBody, cMobileNo, cFromNumber, 1, Nothing)
    End Function

    ''' <summary>
    ''' One body is sent to every number in aMobileNos.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SendBulkSms(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal aMobileNos() As String, ByVal cFromNumber As String, ByVal m_SchedulDate As String) As ErrorHandler
        Dim results() As Object = Me.Invoke("SendBulkSms", New Object() {cDomainName, cUserName, cPassword, cBody, aMobileNos, cFromNumber, m_SchedulDate})
        Return CType(results(0), ErrorHandler)
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSmsProf", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SendSmsProf(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal cBody As String, ByVal cMobileNo As String, ByVal nRecieveType As Integer, ByVal cFromNumber As String, ByVal m_SchedulDate As String) As ErrorHandler
        Dim results() As Object = Me.Invoke("SendSmsProf", New Object() {cDomainName, cUserName, cPassword, cBody, cMobileNo, nRecieveType, cFromNumber, m_SchedulDate})
        Return CType(results(0), ErrorHandler)
    End Function

    ''' <summary>
    ''' Pairs each body with a mobile number from the other array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Send1To1Sms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function Send1To1Sms(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal aBodies() As String, ByVal aMobileNos() As String, ByVal cFromNumber As String, ByVal m_SchedulDate As String) As ErrorHandler
        Dim results() As Object = Me.Invoke("Send1To1Sms", New Object() {cDomainName, cUserName, cPassword, aBodies, aMobileNos, cFromNumber, m_SchedulDate})
        Return CType(results(0), ErrorHandler)
    End Function

    ''' <summary>
    ''' The response is deserialized directly into a DataTable. When lReceiveAllMessages is False,
    ''' that value is what is sent to the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReceiveSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ReceiveSms(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal lReceiveAllMessages As Boolean) As System.Data.DataTable
        Dim results() As Object = Me.Invoke("ReceiveSms", New Object() {cDomainName, cUserName, cPassword, lReceiveAllMessages})
        Return CType(results(0), System.Data.DataTable)
    End Function

    ''' <summary>
    ''' Returns the service's string array unchanged; the meaning of each position is defined by the
    ''' server.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserInformation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetUserInformation(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal LineNumber As String) As String()
        Dim results() As Object = Me.Invoke("GetUserInformation", New Object() {cDomainName, cUserName, cPassword, LineNumber})
        Return CType(results(0), String())
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUserInformation2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetUserInformation2(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal LineNumber As String) As String()
        Dim results() As Object = Me.Invoke("GetUserInformation2", New Object() {cDomainName, cUserName, cPassword, LineNumber})
        Return CType(results(0), String())
    End Function

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveryStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetDeliveryStatus(ByVal cDomainName As String, ByVal cUserName As String, ByVal cPassword As String, ByVal SmsId As String) As Integer
        Dim ress() As Object = Me.Invoke("GetDeliveryStatus", New Object() {cDomainName, cUserName, cPassword, SmsId})
        ' CInt converts the first result to Integer and throws if that value cannot be converted.
        Return CInt(ress(0))
    End Function
End Class
#End Region
#End Region
