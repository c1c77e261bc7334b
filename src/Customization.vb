' Lets the user pick an application color theme and a toolbar color, stores each choice as Boolean
' flags in My.Settings, and restyles the open forms at once. On load, the flags decide which
' button in each group is disabled, since the disabled button marks the active choice, and which
' icon this form shows. Three preview boxes are also filled with the gradients the toolbars use.
' Each click handler rewrites its group of flags so that at most one is True, re-enables the other
' buttons of that group, then either swaps icons and the About banner or repaints Ibrowser's
' strips. The shared Gradient helpers draw a vertical two-color gradient sized to the control they
' get and set it as that control's background.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports WinUI.Controls

Public Class Customization
    ''' <summary>
    ''' Rebuilds the button state from My.Settings alone, so it must agree with what the click
    ''' handlers store. Theme flags are tested red, then blue, then green, so red wins if several
    ''' were ever True together. With none set, btnbluered is the disabled one, matching
    ''' btnbluered_Click, which clears all three.
    ''' </summary>
    Private Sub Customization_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.ZalsaTroRed = True Then
            btnblue.Enabled = True
            btngreen.Enabled = True
            btnred.Enabled = False
            btnbluered.Enabled = True
            ' Only this form's icon is set on load; Ibrowser and About are changed only by the
            ' click handlers.
            Me.Icon = My.Resources.ZalsaTroicon2
        Else
            If My.Settings.ZalsaTroBlue = True Then
                btnblue.Enabled = False
                btngreen.Enabled = True
                btnred.Enabled = True
                btnbluered.Enabled = True
                Me.Icon = My.Resources.ZalsaTroicon3
            Else
                If My.Settings.ZalsaTroGreen = True Then
                    btnblue.Enabled = True
                    btngreen.Enabled = False
                    btnred.Enabled = True
                    btnbluered.Enabled = True
                    Me.Icon = My.Resources.ZalsaTroicon4
                Else
                    btnblue.Enabled = True
                    btngreen.Enabled = True
                    btnred.Enabled = True
                    btnbluered.Enabled = False
                    Me.Icon = My.Resources.ZalsaTroicon
                End If
            End If
        End If

        ' Silver, green and blue are read in that order; with none of them set the toolbars are
        ' red, as btnredtool_Click stores it.
        If My.Settings.SilverToolbar = True Then
            ' The disabled button is the current toolbar color, which keeps the user from
            ' re-applying the same choice.
            btnsilver.Enabled = False
            btngreentool.Enabled = True
            btnbluetool.Enabled = True
        Else
            If My.Settings.GreenToolbar = True Then
                btnsilver.Enabled = True
                btngreentool.Enabled = False
                btnbluetool.Enabled = True
            ElseIf My.Settings.BlueToolbar = True Then
                btnsilver.Enabled = True
                btngreentool.Enabled = True
                btnbluetool.Enabled = False
            Else
                btnsilver.Enabled = True
                btngreentool.Enabled = True
                btnbluetool.Enabled = True
                ' Only this branch writes btnredtool; the silver, green and blue branches leave it
                ' in whatever state the form already has.
                btnredtool.Enabled = False
            End If

        End If

        ' Preview swatches use the same color pairs as the toolbar helpers: green as in
        ' GradientToolbar, blue as in GradientToolbar2 and red as in GradientToolbar3. Each box
        ' gets its own bitmap sized to the box at load time.
        Dim bmpgreen As New Bitmap(pbgreen.Width, pbgreen.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        ' The gradient axis runs from the top edge to the bottom edge at x = 0, so the color
        ' changes only vertically. For a 40-pixel-high box, row 0 is Green and the color reaches
        ' MediumSeaGreen at row 40.
        Dim endPoint = New Point(0, bmpgreen.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Green, Color.MediumSeaGreen)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpgreen)

        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpgreen.Width, bmpgreen.Height))
        pbgreen.BackgroundImage = bmpgreen
        ' The bitmap stays alive as the picture box background; only the brush and the Graphics
        ' are released once the fill is done.
        lgbTheme.Dispose()
        grafTheme.Dispose()

        Dim bmpblue As New Bitmap(pbblue.Width, pbblue.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint2 = New Point(0, 0)
        Dim endPoint2 = New Point(0, bmpblue.Height)
        Dim lgbTheme2 As New LinearGradientBrush(startPoint2, endPoint2, Color.Blue, Color.MediumAquamarine)
        Dim grafTheme2 As Graphics = Graphics.FromImage(bmpblue)

        grafTheme2.FillRectangle(lgbTheme2, New Rectangle(0, 0, bmpblue.Width, bmpblue.Height))
        pbblue.BackgroundImage = bmpblue
        lgbTheme2.Dispose()
        grafTheme2.Dispose()

        Dim bmpred As New Bitmap(pbred.Width, pbred.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint3 = New Point(0, 0)
        Dim endPoint3 = New Point(0, bmpred.Height)
        Dim lgbTheme3 As New LinearGradientBrush(startPoint3, endPoint3, Color.Red, Color.Maroon)
        Dim grafTheme3 As Graphics = Graphics.FromImage(bmpred)

        grafTheme3.FillRectangle(lgbTheme3, New Rectangle(0, 0, bmpred.Width, bmpred.Height))
        pbred.BackgroundImage = bmpred
        lgbTheme3.Dispose()
        grafTheme3.Dispose()
    End Sub

    ''' <summary>
    ''' Makes blue the only True theme flag, so the next Load takes the blue branch. The icon
    ''' changes on this form and on Ibrowser, and the About banner is swapped. Ibrowser and About
    ''' are reached through their VB default form instances, which are created on first access if
    ''' none exists yet.
    ''' </summary>
    Private Sub btnblue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnblue.Click
        My.Settings.ZalsaTroRed = False
        My.Settings.ZalsaTroBlue = True
        My.Settings.ZalsaTroGreen = False
        btnblue.Enabled = False
        btnred.Enabled = True
        btngreen.Enabled = True
        btnbluered.Enabled = True
        Me.Icon = My.Resources.ZalsaTroicon3
        ' Ibrowser gets the same icon as this form, so both windows show the chosen theme.
        Ibrowser.Icon = My.Resources.ZalsaTroicon3
        About.PictureBox1.Image = My.Resources.zalsatrobannerblue
        MsgBox("ZalsaTro is now blue!")
    End Sub

    ''' <summary>
    ''' Same pattern as btnblue_Click, using the red flag, icon and banner.
    ''' </summary>
    Private Sub btnred_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnred.Click
        My.Settings.ZalsaTroRed = True
        My.Settings.ZalsaTroBlue = False
        My.Settings.ZalsaTroGreen = False
        btnred.Enabled = False
        btnblue.Enabled = True
        btngreen.Enabled = True
        btnbluered.Enabled = True
        Me.Icon = My.Resources.ZalsaTroicon2
        Ibrowser.Icon = My.Resources.ZalsaTroicon2
        About.PictureBox1.Image = My.Resources.zalsatrobannerred
        MsgBox("ZalsaTro is now red!")
    End Sub

    ''' <summary>
    ''' Silver uses stored resource images instead of drawn gradients, so, unlike the other toolbar
    ''' choices, it does not depend on the strips' current sizes. No gradient helper is called here.
    ''' </summary>
    Private Sub btnsilver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsilver.Click
        My.Settings.SilverToolbar = True
        My.Settings.GreenToolbar = False
        My.Settings.BlueToolbar = False
        btnredtool.Enabled = True
        btnsilver.Enabled = False
        btngreentool.Enabled = True
        btnbluetool.Enabled = True
        Ibrowser.Toolbar1.BackgroundImage = My.Resources.MNUSILVER
        Ibrowser.Toolbar2.BackgroundImage = My.Resources.MNUSILVER2
        Ibrowser.Toolbar3.BackgroundImage = My.Resources.MNUSILVER
        Ibrowser.Status.BackgroundImage = My.Resources.MNUSILVER2
        Ibrowser.TravelButtons.BackgroundImage = My.Resources.MNUSILVER
        Ibrowser.Status.BackgroundImage = My.Resources.MNUSILVER2
        ' tc's BackHighColor is set to a color matching each toolbar choice: Silver here,
        ' MediumSeaGreen, MediumBlue or Maroon in the other handlers.
        Ibrowser.tc.BackHighColor = Color.Silver
        ' All four toolbar handlers set the same nine items to black text, so any item added here
        ' must also be added to the other three.
        Ibrowser.toolsmenu.ForeColor = Color.Black
        Ibrowser.musicmenu.ForeColor = Color.Black
        Ibrowser.btnaddfav.ForeColor = Color.Black
        Ibrowser.btnfavs.ForeColor = Color.Black
        Ibrowser.HistoryTool.ForeColor = Color.Black
        Ibrowser.slbstatus.ForeColor = Color.Black
        Ibrowser.ZoomTool.ForeColor = Color.Black
        Ibrowser.DrawTool.ForeColor = Color.Black
        Ibrowser.CurrentTool.ForeColor = Color.Black
        MsgBox("ZalsaTro toolbars are now silver!")


    End Sub

    ''' <summary>
    ''' Makes green the only True theme flag, then applies the green icon to both forms and the
    ''' green banner to About.
    ''' </summary>
    Private Sub btngreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngreen.Click
        My.Settings.ZalsaTroRed = False
        My.Settings.ZalsaTroBlue = False
        My.Settings.ZalsaTroGreen = True
        btnred.Enabled = True
        btnblue.Enabled = True
        btngreen.Enabled = False
        btnbluered.Enabled = True
        Me.Icon = My.Resources.ZalsaTroicon4
        Ibrowser.Icon = My.Resources.ZalsaTroicon4
        About.PictureBox1.Image = My.Resources.zalsatrobannergreen
        MsgBox("ZalsaTro is now green!")
    End Sub

    ''' <summary>
    ''' Stores green as the only True toolbar flag, then repaints each Ibrowser strip with the green
    ''' helper for its control type. The three ToolStrips, the StatusStrip and the travel buttons
    ''' need separate helpers only because their parameter types differ.
    ''' </summary>
    Private Sub btngreentool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngreentool.Click
        My.Settings.SilverToolbar = False
        My.Settings.GreenToolbar = True
        My.Settings.BlueToolbar = False
        btnsilver.Enabled = True
        btnredtool.Enabled = True
        btngreentool.Enabled = False
        btnbluetool.Enabled = True
        GradientToolbar(Ibrowser.Toolbar1)
        GradientToolbar(Ibrowser.Toolbar2)
        GradientToolbar(Ibrowser.Toolbar3)
        GradientStatusStrip(Ibrowser.Status)

        GradientTravelbutton(Ibrowser.TravelButtons)
        ' MediumSeaGreen is the bottom color of the green gradient, so the highlight matches the
        ' strips' lower edge.
        Ibrowser.tc.BackHighColor = Color.MediumSeaGreen
        Ibrowser.toolsmenu.ForeColor = Color.Black
        Ibrowser.musicmenu.ForeColor = Color.Black
        Ibrowser.btnaddfav.ForeColor = Color.Black
        Ibrowser.btnfavs.ForeColor = Color.Black
        Ibrowser.HistoryTool.ForeColor = Color.Black
        Ibrowser.slbstatus.ForeColor = Color.Black
        Ibrowser.ZoomTool.ForeColor = Color.Black
        Ibrowser.DrawTool.ForeColor = Color.Black
        Ibrowser.CurrentTool.ForeColor = Color.Black
        MsgBox("ZalsaTro toolbars are now green!")
    End Sub

    ''' <summary>
    ''' Shared, so it can be called without a Customization instance. The bitmap takes the toolbar's
    ''' Width and Height at the moment of the call, and nothing here redraws it after a resize. A
    ''' zero width or height makes the Bitmap constructor throw ArgumentException.
    ''' </summary>
    Friend Shared Sub GradientToolbar(ByVal Toolbar As ToolStrip)
        Dim bmpgreen As New Bitmap(Toolbar.Width, Toolbar.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpgreen.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Green, Color.MediumSeaGreen)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpgreen)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpgreen.Width, bmpgreen.Height))
        ' The bitmap is not disposed here because the toolbar keeps drawing it as its background.
        ' The brush and the Graphics are released once the fill is done.
        Toolbar.BackgroundImage = bmpgreen
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Blue counterpart of GradientToolbar, used by btnbluetool_Click. It blends from Blue at the
    ''' top edge to MediumAquamarine at the bottom edge, the same pair as the pbblue swatch.
    ''' </summary>
    Friend Shared Sub GradientToolbar2(ByVal Toolbar As ToolStrip)
        Dim bmpblue As New Bitmap(Toolbar.Width, Toolbar.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpblue.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Blue, Color.MediumAquamarine)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpblue)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpblue.Width, bmpblue.Height))
        Toolbar.BackgroundImage = bmpblue
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Red counterpart, used by btnredtool_Click. It blends from Red at the top to Maroon at the
    ''' bottom, and that Maroon is also what btnredtool_Click sets as tc's BackHighColor.
    ''' </summary>
    Friend Shared Sub GradientToolbar3(ByVal Toolbar As ToolStrip)
        Dim bmpred As New Bitmap(Toolbar.Width, Toolbar.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpred.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Red, Color.Maroon)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpred)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpred.Width, bmpred.Height))
        Toolbar.BackgroundImage = bmpred
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Same green gradient as GradientToolbar, but typed for a StatusStrip. A new bitmap is made on
    ''' every call, sized to the strip's current Width and Height.
    ''' </summary>
    Friend Shared Sub GradientStatusStrip(ByVal Toolbar As StatusStrip)
        Dim bmpgreen As New Bitmap(Toolbar.Width, Toolbar.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpgreen.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Green, Color.MediumSeaGreen)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpgreen)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpgreen.Width, bmpgreen.Height))
        Toolbar.BackgroundImage = bmpgreen
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Blue StatusStrip variant, with the same Blue to MediumAquamarine pair as GradientToolbar2;
    ''' called from btnbluetool_Click.
    ''' </summary>
    Friend Shared Sub GradientStatusStrip2(ByVal Toolbar As StatusStrip)
        Dim bmpblue As New Bitmap(Toolbar.Width, Toolbar.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpblue.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Blue, Color.MediumAquamarine)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpblue)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpblue.Width, bmpblue.Height))
        Toolbar.BackgroundImage = bmpblue
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Red StatusStrip variant, with the same Red to Maroon pair as GradientToolbar3; called from
    ''' btnredtool_Click.
    ''' </summary>
    Friend Shared Sub GradientStatusStrip3(ByVal Toolbar As StatusStrip)
        Dim bmpred As New Bitmap(Toolbar.Width, Toolbar.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpred.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Red, Color.Maroon)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpred)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpred.Width, bmpred.Height))
        Toolbar.BackgroundImage = bmpred
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Green gradient for a ToolStripTravelButton from WinUI.Controls. It uses only that control's
    ''' Width, Height and BackgroundImage, the same way as the ToolStrip helpers.
    ''' </summary>
    Friend Shared Sub GradientTravelbutton(ByVal Travelbutton As ToolStripTravelButton)
        Dim bmpgreen As New Bitmap(Travelbutton.Width, Travelbutton.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpgreen.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Green, Color.MediumSeaGreen)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpgreen)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpgreen.Width, bmpgreen.Height))
        Travelbutton.BackgroundImage = bmpgreen
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Blue travel-button variant, called from btnbluetool_Click after the strips are repainted.
    ''' </summary>
    Friend Shared Sub GradientTravelbutton2(ByVal Travelbutton As ToolStripTravelButton)
        Dim bmpblue As New Bitmap(Travelbutton.Width, Travelbutton.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpblue.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Blue, Color.MediumAquamarine)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpblue)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpblue.Width, bmpblue.Height))
        Travelbutton.BackgroundImage = bmpblue
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Red travel-button variant, called last in btnredtool_Click.
    ''' </summary>
    Friend Shared Sub GradientTravelbutton3(ByVal Travelbutton As ToolStripTravelButton)
        Dim bmpred As New Bitmap(Travelbutton.Width, Travelbutton.Height)  'new empty bitmap to draw to and set as background
        Dim startPoint = New Point(0, 0)
        Dim endPoint = New Point(0, bmpred.Height)
        Dim lgbTheme As New LinearGradientBrush(startPoint, endPoint, Color.Red, Color.Maroon)
        Dim grafTheme As Graphics = Graphics.FromImage(bmpred)
        grafTheme.FillRectangle(lgbTheme, New Rectangle(0, 0, bmpred.Width, bmpred.Height))
        Travelbutton.BackgroundImage = bmpred
        lgbTheme.Dispose()
        grafTheme.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the silver and green flags, sets blue, then runs the blue helper on every strip. tc
    ''' gets MediumBlue, which is neither of the blue gradient's two colors.
    ''' </summary>
    Private Sub btnbluetool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbluetool.Click
        My.Settings.SilverToolbar = False
        My.Settings.GreenToolbar = False
        My.Settings.BlueToolbar = True
        btnsilver.Enabled = True
        btnredtool.Enabled = True
        btngreentool.Enabled = True
        btnbluetool.Enabled = False
        GradientToolbar2(Ibrowser.Toolbar1)
        GradientToolbar2(Ibrowser.Toolbar2)
        GradientToolbar2(Ibrowser.Toolbar3)
        GradientStatusStrip2(Ibrowser.Status)

        GradientTravelbutton2(Ibrowser.TravelButtons)
        Ibrowser.tc.BackHighColor = Color.MediumBlue
        Ibrowser.toolsmenu.ForeColor = Color.Black
        Ibrowser.musicmenu.ForeColor = Color.Black
        Ibrowser.btnaddfav.ForeColor = Color.Black
        Ibrowser.btnfavs.ForeColor = Color.Black
        Ibrowser.HistoryTool.ForeColor = Color.Black
        Ibrowser.slbstatus.ForeColor = Color.Black
        Ibrowser.ZoomTool.ForeColor = Color.Black
        Ibrowser.DrawTool.ForeColor = Color.Black
        Ibrowser.CurrentTool.ForeColor = Color.Black
        MsgBox("ZalsaTro toolbars are now blue!")
    End Sub

    ''' <summary>
    ''' Bluered is stored as all three theme flags False, so Load falls through to its last Else,
    ''' disables btnbluered and shows the plain ZalsaTroicon.
    ''' </summary>
    Private Sub btnbluered_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbluered.Click
        My.Settings.ZalsaTroRed = False
        My.Settings.ZalsaTroBlue = False
        My.Settings.ZalsaTroGreen = False
        btnred.Enabled = True
        btnblue.Enabled = True
        btngreen.Enabled = True
        btnbluered.Enabled = False
        Me.Icon = My.Resources.ZalsaTroicon
        Ibrowser.Icon = My.Resources.ZalsaTroicon
        About.PictureBox1.Image = My.Resources.zalsatrobannerbluered
        MsgBox("ZalsaTro is now bluered!")
    End Sub

    ''' <summary>
    ''' Red is stored as all three toolbar flags False, so whenever none of them is True, Load
    ''' treats the toolbars as red. The red helpers then repaint every strip, and the other three
    ''' toolbar buttons are re-enabled.
    ''' </summary>
    Private Sub btnredtool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnredtool.Click
        My.Settings.SilverToolbar = False
        My.Settings.GreenToolbar = False
        My.Settings.BlueToolbar = False
        btnsilver.Enabled = True
        btngreentool.Enabled = True
        btnbluetool.Enabled = True
        btnredtool.Enabled = False
        GradientToolbar3(Ibrowser.Toolbar1)
        GradientToolbar3(Ibrowser.Toolbar2)
        GradientToolbar3(Ibrowser.Toolbar3)
        GradientStatusStrip3(Ibrowser.Status)

        GradientTravelbutton3(Ibrowser.TravelButtons)
        ' Maroon is the red gradient's bottom color, so the highlight matches the strips' lower
        ' edge.
        Ibrowser.tc.BackHighColor = Color.Maroon
        Ibrowser.toolsmenu.ForeColor = Color.Black
        Ibrowser.musicmenu.ForeColor = Color.Black
        Ibrowser.btnaddfav.ForeColor = Color.Black
        Ibrowser.btnfavs.ForeColor = Color.Black
        Ibrowser.HistoryTool.ForeColor = Color.Black
        Ibrowser.slbstatus.ForeColor = Color.Black
        Ibrowser.ZoomTool.ForeColor = Color.Black
        Ibrowser.DrawTool.ForeColor = Color.Black
        Ibrowser.CurrentTool.ForeColor = Color.Black
        MsgBox("ZalsaTro toolbars are now red!")
    End Sub
End Class
