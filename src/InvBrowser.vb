''' <summary>
''' The browser of one tab. It adds cancellable NavigatingExtended and NewWindowExtended events,
''' the home page, the source view and favourites, and raises the title and travel events after
''' every load.
''' </summary>
Public Class InvBrowser
    Inherits WebBrowser

    Public Class WebBrowserNavigatingExtendedEventArgs
        Inherits ComponentModel.CancelEventArgs
        Public Property Url As String
    End Class

    Public Class WebBrowserNewWindowExtendedEventArgs
        Inherits ComponentModel.CancelEventArgs
        Public Property Url As String
    End Class

    Public Event NavigatingExtended As EventHandler(Of WebBrowserNavigatingExtendedEventArgs)
    Public Event NewWindowExtended As EventHandler(Of WebBrowserNewWindowExtendedEventArgs)

    ''' <summary>
    ''' The folder that holds the favourites as Internet Shortcut (.url) files. Where the system
    ''' names none, it is the Favorites folder in the user's profile, as Windows lays it out.
    ''' </summary>
    Public Shared ReadOnly Property FavoritesFolder As String
        Get
            Dim folder = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
            If folder = "" Then folder = IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Favorites")).FullName
            Return folder
        End Get
    End Property

    ''' <summary>
    ''' A cancelled NavigatingExtended stops the load.
    ''' </summary>
    Protected Overrides Sub OnNavigating(e As WebBrowserNavigatingEventArgs)
        Dim ext As New WebBrowserNavigatingExtendedEventArgs With {.Url = e.Url.ToString}
        RaiseEvent NavigatingExtended(Me, ext)
        If ext.Cancel Then
            e.Cancel = True
            Me.Stop()
        End If
        MyBase.OnNavigating(e)
    End Sub

    ''' <summary>
    ''' The new window's address is the link under the pointer, which the status text shows.
    ''' </summary>
    Protected Overrides Sub OnNewWindow(e As ComponentModel.CancelEventArgs)
        Dim ext As New WebBrowserNewWindowExtendedEventArgs With {.Url = StatusText}
        RaiseEvent NewWindowExtended(Me, ext)
        e.Cancel = ext.Cancel
        MyBase.OnNewWindow(e)
    End Sub

    ''' <summary>
    ''' Hands each key pressed in the page on as PreviewKeyDown, which Mono does not raise here.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        OnPreviewKeyDown(New PreviewKeyDownEventArgs(keyData))
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Mono hands out the document only once it is complete, so the engine announces it before
    ''' Navigated: it is held until the page's Navigated and title have been raised, the order of
    ''' .NET's WebBrowser.
    ''' </summary>
    Private completed As WebBrowserDocumentCompletedEventArgs

    Protected Overrides Sub OnDocumentCompleted(e As WebBrowserDocumentCompletedEventArgs)
        completed = e
    End Sub

    Protected Overrides Sub OnNavigated(e As WebBrowserNavigatedEventArgs)
        MyBase.OnNavigated(e)
        OnDocumentTitleChanged(EventArgs.Empty)
        OnCanGoBackChanged(EventArgs.Empty)
        OnCanGoForwardChanged(EventArgs.Empty)
        If completed IsNot Nothing Then MyBase.OnDocumentCompleted(completed)
        completed = Nothing
    End Sub

    ''' <summary>
    ''' Opens the start page that Home page settings stores.
    ''' </summary>
    Public Shadows Sub GoHome()
        Navigate(My.Settings.startpage)
    End Sub

    ''' <summary>
    ''' Shows the page's source text in a read-only window.
    ''' </summary>
    Public Sub ShowSource()
        Dim source As New Form With {.Text = "Source - " & DocumentTitle, .Size = New Size(700, 500)}
        source.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = DocumentText})
        source.Show()
    End Sub

    ''' <summary>
    ''' Writes an Internet Shortcut for the page into the favourites folder; an empty title or
    ''' address means the current page's.
    ''' </summary>
    Public Sub AddToFavorites(title As String, url As String)
        If title = "" Then title = DocumentTitle
        If url = "" Then url = Me.Url.ToString
        For Each bad As Char In IO.Path.GetInvalidFileNameChars
            title = title.Replace(bad, "_"c)
        Next
        IO.File.WriteAllText(IO.Path.Combine(FavoritesFolder, title & ".url"), "[InternetShortcut]" & vbCrLf & "URL=" & url & vbCrLf)
    End Sub
End Class
