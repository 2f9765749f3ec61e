' Stand-in for the browser cookie reader library Hal.CookieGetterSharp, which no package registry
' serves. It holds only the members that the program calls. Each browser's cookies are kept in a
' Netscape cookies.txt file at ~/.cookiegetter/<BrowserType>.txt (tab-separated: domain,
' include-subdomains, path, secure, expiry, name, value).
Imports System.IO
Imports System.Net

Namespace Hal.CookieGetterSharp

    ''' <summary>The browsers offered by the main window's combo, in the combo's order.</summary>
    Public Enum BrowserType
        IE
        Firefox
        GoogleChrome
        Opera
    End Enum

    Public Class CookieStatus
        Public Property IsAvailable As Boolean
    End Class

    Public Interface ICookieGetter
        ReadOnly Property Status As CookieStatus
        Function GetCookieCollection(ByVal url As Uri) As CookieCollection
    End Interface

    Public Class CookieGetter
        Implements ICookieGetter

        Private ReadOnly path As String
        Private ReadOnly mStatus As New CookieStatus

        Private Sub New(ByVal browser As BrowserType)
            path = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".cookiegetter", browser.ToString() & ".txt")
            mStatus.IsAvailable = [Enum].IsDefined(GetType(BrowserType), browser) AndAlso File.Exists(path)
        End Sub

        Public Shared Function CreateInstance(ByVal browser As BrowserType) As ICookieGetter
            Return New CookieGetter(browser)
        End Function

        Public ReadOnly Property Status As CookieStatus Implements ICookieGetter.Status
            Get
                Return mStatus
            End Get
        End Property

        ''' <summary>The cookies of the file whose domain is the Uri's host or one of its parent domains.</summary>
        Public Function GetCookieCollection(ByVal url As Uri) As CookieCollection Implements ICookieGetter.GetCookieCollection
            Dim result As New CookieCollection
            If Not mStatus.IsAvailable Then Return result
            For Each line As String In File.ReadAllLines(path)
                If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
                Dim f As String() = line.Split(ControlChars.Tab)
                If f.Length < 7 Then Continue For
                Dim domain As String = f(0).TrimStart("."c)
                If url.Host = domain OrElse url.Host.EndsWith("." & domain) Then
                    result.Add(New Cookie(f(5), f(6), f(2), domain))
                End If
            Next
            Return result
        End Function
    End Class
End Namespace
