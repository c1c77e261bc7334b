Imports WinUI.Controls
Imports System.Net
Imports System.IO

Public Class IbrowserManager
    ''' <summary>
    ''' Represents main IBrowserBrowser form
    ''' </summary>
    Public Shared Property MainForm As Ibrowser

    ''' <summary>
    ''' Represents current webbrowser tab
    ''' </summary>
    Public Shared Property CurrentWB As InvBrowser


    ''' <summary>
    ''' Adds a new tab from form
    ''' </summary>
    ''' <param name="ofrm">form to add as the tab</param>
    Public Shared Sub AddTab(ByVal ofrm As Form, Optional URL As String = "")
        ' After the page is added, the browser currently held in CurrentWB goes home when URL is
        ' empty, or navigates otherwise.
        MainForm.tc.TabPages.Add(ofrm)
        If URL = "" Then
            CurrentWB.GoHome()
        Else
            Navigate(URL)
        End If
    End Sub

    ''' <summary>
    ''' Adds a new tab from tabpage
    ''' </summary>
    ''' <param name="oTab">TabPage to add to the tab control</param>
    Public Shared Sub AddTab(ByVal oTab As TabPage, Optional URL As String = "")
        ' The form carried by the TabPage is added, not the TabPage object itself.
        MainForm.tc.TabPages.Add(oTab.Form)
        If URL = "" Then
            CurrentWB.GoHome()
        Else
            Navigate(URL)
        End If
    End Sub

    Public Shared Sub Navigate(URL As String)
        CurrentWB.Navigate(URL)
    End Sub

    Public Shared Function GetWebImage(ImageURL As String) As Drawing.Image

        Dim ImageSite As String = Trim(ImageURL)

        Try
            If Not ImageSite.ToLower.StartsWith("http://") AndAlso Not ImageSite.ToLower.StartsWith("https://") Then
                ImageSite = "http://" & ImageSite
            End If

            Dim byteArray As Byte()
            Using Client As New WebClient
                ' DownloadData waits for the full response, and any exception from it or from
                ' decoding is handled by the Catch.
                byteArray = Client.DownloadData(ImageSite)
            End Using
            Dim MemoryIO As New MemoryStream(byteArray)

            Return Image.FromStream(MemoryIO)

        Catch ex As Exception
            ' Any failure, whether from the network or an undecodable image, returns Nothing to
            ' the caller.
            Return Nothing
        End Try
    End Function
    Public Shared Function LoadWebImageToPictureBox(ByVal pb As PictureBox, ImageURL As String) As Boolean
        Dim ImageSite As String = Trim(ImageURL)

        Try
            If Not ImageSite.ToLower.StartsWith("http://") AndAlso Not ImageSite.ToLower.StartsWith("https://") Then
                ImageSite = "http://" & ImageSite
            End If

            Dim byteArray As Byte()
            Using Client As New WebClient
                byteArray = Client.DownloadData(ImageSite)
            End Using
            Dim MemoryIO As New MemoryStream(byteArray)


            pb.Image = Image.FromStream(MemoryIO)

            ' True is returned only after the decoded image has been assigned to the PictureBox.
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function GetFavIcon(IconURL As String) As Icon
        Dim ImageSite As String = Trim(IconURL)
        Try


            If Not ImageSite.ToLower.StartsWith("http://") AndAlso Not ImageSite.ToLower.StartsWith("https://") Then
                ImageSite = "http://" & ImageSite
            End If

            Dim byteArray As Byte()
            Using Client As New WebClient
                byteArray = Client.DownloadData(ImageSite)
            End Using
            Dim MemoryIO As New MemoryStream(byteArray)

            Dim favicon As New Icon(MemoryIO)
            If IsNothing(favicon) Then
                ' The fallback icon comes from the first true setting, checked in the order Red,
                ' Blue, Green, then the default.
                If My.Settings.ZalsaTroRed = True Then
                    Return My.Resources.ZalsaTroicon2
                ElseIf My.Settings.ZalsaTroBlue = True Then
                    Return My.Resources.ZalsaTroicon3
                ElseIf My.Settings.ZalsaTroGreen = True Then
                    Return My.Resources.ZalsaTroicon4
                Else
                    Return My.Resources.ZalsaTroicon
                End If
                Else
                Return favicon
            End If

        Catch ex As Exception
            ' When the download or decode throws, the same setting-based fallback is returned.
            If My.Settings.ZalsaTroRed = True Then
                Return My.Resources.ZalsaTroicon2
            ElseIf My.Settings.ZalsaTroBlue = True Then
                Return My.Resources.ZalsaTroicon3
            ElseIf My.Settings.ZalsaTroGreen = True Then
                Return My.Resources.ZalsaTroicon4
            Else
                Return My.Resources.ZalsaTroicon

            End If


        End Try
    End Function

End Class
