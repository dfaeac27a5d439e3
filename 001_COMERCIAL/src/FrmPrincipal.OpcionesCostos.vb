' Wires menu items and two buttons of the main form to secondary windows and panels. Each handler
' first calls a guard object's Check method. It then either opens a form modally with ShowDialog
' or sets a panel's visibility from a flag object's Evaluate result. ShowDialog blocks the handler
' until the opened form closes, so nothing after it in a handler runs while that form is open. The
' handlers keep no state of their own.
Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Check is called before ShowDialog, so whatever it does takes effect before the form appears;
    ''' every menu handler below keeps this guard-then-show order.
    ''' </summary>
    Private Sub M44002_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M44002.Click
        Cos02Guard.Check()

        FrmCos02.ShowDialog()
    End Sub

    Private Sub M44003_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M44003.Click
        Cos05Guard.Check()

        FrmCos05.ShowDialog()
    End Sub

    Private Sub M44004_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M44004.Click
        Cos03Guard.Check()

        FrmCos03.ShowDialog()
    End Sub

    Private Sub M44005_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M44005.Click
        Cos04Guard.Check()

        FrmCos04.ShowDialog()
    End Sub

    Private Sub M44001_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M44001.Click
        Cos01Guard.Check()

        FrmCos01.ShowDialog()
    End Sub

    Private Sub M60007_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M60007.Click
        Eti01Guard.Check()
        FrmEti01.ShowDialog()
    End Sub

    Private Sub M60008_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M60008.Click
        Gen24Guard.Check()
        FrmGen24.ShowDialog()
    End Sub

    ''' <summary>
    ''' This method runs only the guard's Check and opens nothing; clicks on the M50004 item are
    ''' handled by M50004_Click_1 below.
    ''' </summary>
    Private Sub M50004_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Menu50004Guard.Check()

    End Sub

    Private Sub M50004_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50004.Click
        Gen09Guard.Check()
        FrmGen09.ShowDialog()
    End Sub

    Private Sub M50009_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50009.Click
        Gen14Guard.Check()
        FRMGEN14.ShowDialog()
    End Sub

    Private Sub M21017_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M21017.Click
        Ing23Guard.Check()
        FrmIng23.ShowDialog()
    End Sub

    Private Sub M21012_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M21012.Click
        Gen27Guard.Check()
        FrmGen27.ShowDialog()
    End Sub

    Private Sub M21016_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M21016.Click
        Cos03Guard.Check()
        FrmGen27.ShowDialog()
    End Sub

    Private Sub M32003_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M32003.Click
        Emb01Guard.Check()
        FrmEmb01.ShowDialog()
    End Sub

    ''' <summary>
    ''' Although named after M10004, this handler is attached to M10006; it and the next handler
    ''' open the same FrmUti02 form, each behind a different guard.
    ''' </summary>
    Private Sub M10004_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M10006.Click
        Uti02LegacyGuard.Check()

        FrmUti02.ShowDialog()

    End Sub

    Private Sub M10004_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M10004.Click
        Uti02Guard.Check()
        FrmUti02.ShowDialog()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Gen14Guard.Check()

        ' Any nonzero result from Evaluate shows the panel, and only zero hides it.
        flpTwitter.Visible = TwitterFlag.Evaluate(-1231627065) <> 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExpandGuard.Check()
        ' This follows the same rule as the other button: a nonzero Evaluate result makes the
        ' panel visible, and zero hides it.
        pnlExpand.Visible = ExpandFlag.Evaluate(1435653526) <> 0

    End Sub

    Private Sub M50026_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M50026.Click
        ' Only the guard's Check runs here; no form is opened and nothing on the main form
        ' changes.
        Menu50026Guard.Check()
    End Sub
End Class
End Namespace
