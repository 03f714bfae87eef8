' Code-behind for the main window: it paints gradient backgrounds and bar patterns on its panels,
' draws a company-name caption, limits menu commands by the user's rights, and keeps a clock label
' current. The Panel1 caption comes from the genoptions table in the database when IsDemo is set,
' otherwise from MyCompanyName with a literal fallback. Most menu handlers share one pattern: they
' ask GeneralSetting.HaveRight for the target form's Name with the "RView" right, then show the
' form or a refusal box. User settings instead check the MyUserGrp group string. The paint
' handlers keep no state between calls and rebuild every brush on each paint.
#Region "Imports"
Imports System.Data.SqlClient

#End Region

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub PanelControl1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Starts empty so that a failed query, or a genoptions table with no rows, still leaves a
        ' valid string for AddString below.
        Dim MyCompName As String = ""

        Dim pa As New System.Drawing.Point(0, 0)
        ' The gradient runs from the top edge to the bottom edge of the panel, so it is vertical
        ' and stretches to the panel's current height on every repaint.
        Dim px As New System.Drawing.Point(0, Panel1.Height)

        ' The caption is built as a path so it can be filled twice and outlined from one outline;
        ' it is disposed at the end of the handler.
        Dim gpath As New System.Drawing.Drawing2D.GraphicsPath
        Dim br As New System.Drawing.Drawing2D.LinearGradientBrush(pa, px, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))
        e.Graphics.FillRectangle(br, New Rectangle(0, 0, Panel1.Width, Panel1.Height))


        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        ' In demo mode the caption is read from the database on every paint; otherwise it comes
        ' from MyCompanyName with no database access.
        If IsDemo = True Then

            Dim myConnString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim conn2 As New SqlClient.SqlConnection(myConnString)
            Dim dtr As SqlDataReader
            Dim cmd2 As SqlCommand
            Try
                conn2.Open()
                cmd2 = New SqlCommand("SELECT tempcompname FROM genoptions", conn2)
                ' CloseConnection ties the connection's lifetime to the reader, and the Finally
                ' block below disposes the connection whether or not reading succeeded.
                dtr = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                With dtr
                    ' Only the first row is read; any further rows in genoptions are ignored.
                    If .HasRows Then
                        .Read()
                        MyCompName = dtr("tempcompname")
                    End If
                End With
            Catch ex As Exception
                ' The caption is left empty when the name cannot be read.
                MyCompName = ""
            Finally

                ' The connection is created before the Try, so it is disposed here even when Open
                ' or the query throws.
                If Not conn2 Is Nothing Then
                    CType(conn2, IDisposable).Dispose()
                End If
            End Try

        Else
            ' An empty company name falls back to the fixed caption so the header never renders
            ' blank outside demo mode.
            If MyCompanyName = "" Then
                MyCompName = "easyaccounts"
            Else
                MyCompName = MyCompanyName

            End If
        End If

        Dim mysofont As New System.Drawing.Font("Sprint SF", 32, FontStyle.Bold)
        ' The style argument 1 is FontStyle.Bold as an integer, and the size 32 is in path units.
        ' The origin (-10, -25) is offset by the TranslateTransform(25, 25) below, so the text
        ' starts at (15, 0) in panel coordinates.
        gpath.AddString(MyCompName, mysofont.FontFamily, 1, 32, New Point(-10, -25), StringFormat.GenericTypographic)

        ' Only the font family is needed after AddString, so the font can be released before
        ' drawing.
        mysofont.Dispose()
        e.Graphics.TranslateTransform(25, 25)

        ' Transforms accumulate. The gray copy sits at the first offset, and the rose fill and
        ' brown outline are shifted another 2 pixels right and down, to (17, 2), leaving the gray
        ' visible as a shadow.
        e.Graphics.FillPath(Brushes.LightGray, gpath)
        e.Graphics.TranslateTransform(2, 2)
        e.Graphics.FillPath(Brushes.MistyRose, gpath)
        e.Graphics.DrawPath(Pens.Brown, gpath)

        gpath.Dispose()


        br.Dispose()
    End Sub

    Private Sub NewToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem5.Click
        ' The rights check is keyed by the form's Name plus the "RView" right. Refused users only
        ' see the message box, and the form is not shown.
        If GeneralSetting.HaveRight(AcAdjustment.Name, "RView") = True Then
            AcAdjustment.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub OpenCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenCompanyToolStripMenuItem.Click
        If GeneralSetting.HaveRight(CompSel.Name, "RView") = True Then
            ' ShowDialog blocks, so CloseAllOpenForms runs only after the company selection dialog
            ' has closed.
            CompSel.ShowDialog()
            CloseAllOpenForms()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub QuickStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickStartToolStripMenuItem.Click
        If GeneralSetting.HaveRight(QuickStart.Name, "RView") = True Then
            QuickStart.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub UserSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserSettingsToolStripMenuItem.Click
        ' This command is gated by user group rather than by HaveRight, so only the exact group
        ' strings "Owner" and "Admin" get through.
        If MyUserGrp = "Owner" Or MyUserGrp = "Admin" Then
            UserRights.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If GeneralSetting.HaveRight(UnitMaster.Name, "RView") = True Then
            UnitMaster.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' End stops the whole application at once after this form is disposed, without the normal
        ' form-closing sequence.
        Me.Dispose()
        End

    End Sub


    Private Sub CompanySettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanySettingsToolStripMenuItem.Click
        If GeneralSetting.HaveRight(CompSetting.Name, "RView") = True Then
            ' Shown modally, unlike most of the other commands, so the main window waits until
            ' company settings are closed.
            CompSetting.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Rebuilds the whole label text on each tick as long date, " - ", long time, formatted
        ' with the current culture's patterns.
        Label1.Text = FormatDateTime(Now, DateFormat.LongDate) & " - " & FormatDateTime(Now, DateFormat.LongTime)
    End Sub

    Private Sub PanelComp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelComp.Paint
        Dim pa As New System.Drawing.Point(0, 0)
        Dim px As New System.Drawing.Point(0, PanelComp.Height)

        ' This brush is the vertical background gradient sized to PanelComp's height.
        Dim brus As New System.Drawing.Drawing2D.LinearGradientBrush(pa, px, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))
        px = New System.Drawing.Point(139, 0)

        pa = New System.Drawing.Point(1200, 0)
        ' The horizontal gradient spans x = 139 to 1200, but the bar it fills covers only x = 140
        ' to 640. At x = 640 the gradient is at (640 − 139) / 1061 ≈ 47%, so the bar blends only
        ' about halfway toward the end color.
        Dim br As New System.Drawing.Drawing2D.LinearGradientBrush(px, pa, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))
        e.Graphics.FillRectangle(brus, New Rectangle(0, 0, PanelComp.Width, PanelComp.Height))
        e.Graphics.FillRectangle(br, 140, 432, 500, 5)
        br.Dispose()

        brus.Dispose()
    End Sub

    Private Sub PanelAccounts_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelAccounts.Paint
        Dim pa1 As New System.Drawing.Point(0, 0)
        Dim px1 As New System.Drawing.Point(0, PanelAccounts.Height)
        Dim backbr1 As New System.Drawing.Drawing2D.LinearGradientBrush(pa1, px1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        ' Background first, so the bars drawn afterwards sit on top of it.
        e.Graphics.FillRectangle(backbr1, New Rectangle(0, 0, PanelAccounts.Width, PanelAccounts.Height))


        backbr1.Dispose()
        px1 = New System.Drawing.Point(146, 0)
        pa1 = New System.Drawing.Point(1200, 0)
        ' Same long horizontal gradient as PanelComp, used for the thin underline bar at y = 309.
        Dim backbr As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(0, 10)
        ' A 10-pixel vertical gradient to match the 10-pixel-high bars. The brush tiles, and every
        ' bar's top is a multiple of 10, so each bar shows exactly one full band, for example y =
        ' 150 to 160.
        Dim backbr2 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(10, 0)
        ' A 10-pixel horizontal gradient for the 10-pixel-wide vertical bars. Their left edges
        ' (70, 190, 310, 430, 500) are multiples of 10, so each bar shades the same way.
        Dim backbr3 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))
        ' The main horizontal bar runs from x = 70 to 508, so its right end overlaps the vertical
        ' bar at x = 500 to 510.
        e.Graphics.FillRectangle(backbr2, 70, 150, 438, 10)

        ' The vertical bars start at y = 118 and cross the main bar at y = 150 to 160. The first
        ' two reach y = 250, and the next two stop at y = 206.
        e.Graphics.FillRectangle(backbr3, 70, 118, 10, 132)
        e.Graphics.FillRectangle(backbr3, 190, 118, 10, 132)
        e.Graphics.FillRectangle(backbr3, 310, 118, 10, 88)
        e.Graphics.FillRectangle(backbr3, 430, 118, 10, 88)

        ' Five stubs from x = 500 to 540, spaced 50 pixels apart from y = 60 to 260, joined by the
        ' vertical bar at x = 500 that spans y = 60 to 270.
        e.Graphics.FillRectangle(backbr2, 500, 60, 40, 10)
        e.Graphics.FillRectangle(backbr2, 500, 110, 40, 10)
        e.Graphics.FillRectangle(backbr2, 500, 160, 40, 10)
        e.Graphics.FillRectangle(backbr2, 500, 210, 40, 10)
        e.Graphics.FillRectangle(backbr2, 500, 260, 40, 10)
        e.Graphics.FillRectangle(backbr3, 500, 60, 10, 210)

        e.Graphics.FillRectangle(backbr, 146, 309, 500, 5)

        backbr1.Dispose()
        backbr2.Dispose()
        backbr3.Dispose()
        backbr.Dispose()
    End Sub

    Private Sub PanelAuditor_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelAuditor.Paint
        Dim pa1 As New System.Drawing.Point(0, 0)
        Dim px1 As New System.Drawing.Point(0, PanelAccounts.Height)
        ' The same three-brush scheme as PanelAccounts: a full background gradient, 10-pixel tiled
        ' bar brushes and a long horizontal underline brush.
        Dim backbr1 As New System.Drawing.Drawing2D.LinearGradientBrush(pa1, px1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        e.Graphics.FillRectangle(backbr1, New Rectangle(0, 0, PanelAuditor.Width, PanelAuditor.Height))


        backbr1.Dispose()
        px1 = New System.Drawing.Point(146, 0)
        pa1 = New System.Drawing.Point(1200, 0)
        Dim backbr As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(0, 10)
        Dim backbr2 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(10, 0)
        Dim backbr3 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))
        ' One horizontal bar from x = 150 to 508, crossed by a single vertical bar at x = 320 that
        ' spans y = 78 to 198.
        e.Graphics.FillRectangle(backbr2, 150, 120, 358, 10)

        e.Graphics.FillRectangle(backbr3, 320, 78, 10, 120)

        ' Two underline bars, the second starting 50 pixels further right and 70 pixels shorter.
        e.Graphics.FillRectangle(backbr, 146, 234, 500, 5)
        e.Graphics.FillRectangle(backbr, 196, 334, 430, 5)


        backbr1.Dispose()
        backbr2.Dispose()
        backbr3.Dispose()
        backbr.Dispose()
    End Sub

    Private Sub PanelBank_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelJobWork.Paint
        Dim pa1 As New System.Drawing.Point(0, 0)
        Dim px1 As New System.Drawing.Point(0, PanelAccounts.Height)
        Dim backbr1 As New System.Drawing.Drawing2D.LinearGradientBrush(pa1, px1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        e.Graphics.FillRectangle(backbr1, New Rectangle(0, 0, PanelJobWork.Width, PanelJobWork.Height))


        backbr1.Dispose()
        px1 = New System.Drawing.Point(146, 0)
        pa1 = New System.Drawing.Point(1200, 0)
        Dim backbr As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(0, 10)
        Dim backbr2 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(10, 0)
        Dim backbr3 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))
        ' The main horizontal bar spans x = 70 to 538, with two vertical bars (250 and 420)
        ' crossing it between y = 118 and 198.
        e.Graphics.FillRectangle(backbr2, 70, 150, 468, 10)

        e.Graphics.FillRectangle(backbr3, 250, 118, 10, 80)
        e.Graphics.FillRectangle(backbr3, 420, 118, 10, 80)

        ' Two stubs at y = 100 and 210 are joined by the vertical bar at x = 500, which spans y =
        ' 100 to 220.
        e.Graphics.FillRectangle(backbr2, 500, 100, 40, 10)
        e.Graphics.FillRectangle(backbr2, 500, 210, 40, 10)

        e.Graphics.FillRectangle(backbr3, 500, 100, 10, 120)

        e.Graphics.FillRectangle(backbr, 146, 309, 500, 5)

        backbr1.Dispose()
        backbr2.Dispose()
        backbr3.Dispose()
        backbr.Dispose()
    End Sub

    Private Sub PanelCustomer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelCustomer.Paint
        Dim pa1 As New System.Drawing.Point(0, 0)
        Dim px1 As New System.Drawing.Point(0, PanelCustomer.Height)
        Dim backbr1 As New System.Drawing.Drawing2D.LinearGradientBrush(pa1, px1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        e.Graphics.FillRectangle(backbr1, New Rectangle(0, 0, PanelCustomer.Width, PanelCustomer.Height))

        px1 = New System.Drawing.Point(146, 0)
        pa1 = New System.Drawing.Point(1200, 0)
        Dim backbr As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(0, 10)
        Dim backbr2 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(10, 0)
        Dim backbr3 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))
        ' The horizontal bar runs from x = 90 to 538 at y = 160 to 170. The vertical bars at 150
        ' and 440 hang from y = 118 down to 162 and just touch it from above. Those at 240 and 490
        ' start at y = 169 and drop below it to 213.
        e.Graphics.FillRectangle(backbr2, 90, 160, 448, 10)

        e.Graphics.FillRectangle(backbr3, 240, 169, 10, 44)
        e.Graphics.FillRectangle(backbr3, 490, 169, 10, 44)
        e.Graphics.FillRectangle(backbr3, 150, 118, 10, 44)
        e.Graphics.FillRectangle(backbr3, 440, 118, 10, 44)

        Dim myArrow(2) As Point
        myArrow(0).X = 538
        myArrow(0).Y = 150
        myArrow(1).X = 538
        myArrow(1).Y = 180
        myArrow(2).X = 548 + 5
        myArrow(2).Y = 150 + 15

        e.Graphics.FillRectangle(backbr, 146, 309, 500, 5)

        backbr1.Dispose()
        backbr2.Dispose()
        backbr3.Dispose()
        backbr.Dispose()
        myArrow = Nothing
    End Sub

    Private Sub PanelEmp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelPayroll.Paint
        Dim pa1 As New System.Drawing.Point(0, 0)
        Dim px1 As New System.Drawing.Point(0, PanelAccounts.Height)
        Dim backbr1 As New System.Drawing.Drawing2D.LinearGradientBrush(pa1, px1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        ' Background fill only, before the bar pattern is drawn on top.
        e.Graphics.FillRectangle(backbr1, New Rectangle(0, 0, PanelPayroll.Width, PanelPayroll.Height))

        backbr1.Dispose()
        px1 = New System.Drawing.Point(146, 0)
        pa1 = New System.Drawing.Point(1200, 0)
        Dim backbr As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(0, 10)
        Dim backbr2 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(10, 0)
        Dim backbr3 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))
        ' One horizontal bar from x = 70 to 538, crossed by a vertical bar at x = 320 spanning y =
        ' 88 to 208.
        e.Graphics.FillRectangle(backbr2, 70, 150, 468, 10)

        e.Graphics.FillRectangle(backbr3, 320, 88, 10, 120)

        e.Graphics.FillRectangle(backbr, 146, 309, 500, 5)


        backbr1.Dispose()
        backbr2.Dispose()
        backbr3.Dispose()
        backbr.Dispose()
    End Sub

    Private Sub PanelReports_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelReports.Paint

        Dim pa1 As New System.Drawing.Point(0, 0)
        Dim px1 As New System.Drawing.Point(0, PanelAccounts.Height)
        Dim backbr1 As New System.Drawing.Drawing2D.LinearGradientBrush(pa1, px1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        ' The reports panel gets only the background gradient, with no bars or underline.
        e.Graphics.FillRectangle(backbr1, New Rectangle(0, 0, PanelReports.Width, PanelReports.Height))

        backbr1.Dispose()
    End Sub

    Private Sub PanelSup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelSup.Paint


        Dim pa1 As New System.Drawing.Point(0, 0)
        Dim px1 As New System.Drawing.Point(0, PanelSup.Height)
        Dim backbr1 As New System.Drawing.Drawing2D.LinearGradientBrush(pa1, px1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        e.Graphics.FillRectangle(backbr1, New Rectangle(0, 0, PanelSup.Width, PanelSup.Height))

        px1 = New System.Drawing.Point(146, 0)
        pa1 = New System.Drawing.Point(1200, 0)
        Dim backbr As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H48, &H82, &HC9))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(0, 10)
        Dim backbr2 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))

        px1 = New System.Drawing.Point(0, 0)
        pa1 = New System.Drawing.Point(10, 0)
        Dim backbr3 As New System.Drawing.Drawing2D.LinearGradientBrush(px1, pa1, Color.FromArgb(&HC8, &HAB, &HCC, &HEF), Color.FromArgb(&HFF, &H2D, &H62, &HA2))
        ' The same bar layout and positions as PanelCustomer: upper stubs at x = 150 and 440,
        ' lower stubs at x = 240 and 490.
        e.Graphics.FillRectangle(backbr2, 90, 160, 448, 10)

        e.Graphics.FillRectangle(backbr3, 240, 169, 10, 44)
        e.Graphics.FillRectangle(backbr3, 490, 169, 10, 44)
        e.Graphics.FillRectangle(backbr3, 150, 118, 10, 44)
        e.Graphics.FillRectangle(backbr3, 440, 118, 10, 44)
        Dim myArrow(2) As Point
        myArrow(0).X = 538
        myArrow(0).Y = 150
        myArrow(1).X = 538
        myArrow(1).Y = 180
        myArrow(2).X = 548 + 5
        myArrow(2).Y = 150 + 15

        ' The shared underline bar at y = 309, drawn with the long horizontal gradient like the
        ' other panels.
        e.Graphics.FillRectangle(backbr, 146, 309, 500, 5)

        backbr1.Dispose()
        backbr2.Dispose()
        backbr3.Dispose()
        backbr.Dispose()
        myArrow = Nothing
    End Sub
End Class
