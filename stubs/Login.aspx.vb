' Stand-in for the hospital system's sign-in page (~/Login.aspx), which is not part of this project.
' It asks for an outlet code, keeps it in Session("OutletCode") as the real sign-in does, and goes on
' to the radiology pending list. It checks no user or password.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class login_aspx
        Inherits Page
        Implements System.Web.SessionState.IRequiresSessionState

        Private txtOutletCode As New TextBox With {.ID = "txtOutletCode"}
        Private WithEvents btnSignIn As New Button With {.ID = "btnSignIn", .Text = "Sign in"}

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim form As New HtmlForm With {.ID = "form1"}
            form.Controls.Add(New LiteralControl("<label for=""txtOutletCode"">Outlet code</label> "))
            form.Controls.Add(txtOutletCode)
            form.Controls.Add(New LiteralControl(" "))
            form.Controls.Add(btnSignIn)
            Controls.Add(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html><head><title>Sign in</title></head><body>" & vbCrLf))
            Controls.Add(form)
            Controls.Add(New LiteralControl(vbCrLf & "</body></html>" & vbCrLf))
        End Sub

        Private Sub btnSignIn_Click(sender As Object, e As EventArgs) Handles btnSignIn.Click
            Session("OutletCode") = txtOutletCode.Text.Trim()
            Response.Redirect("~/Radiology/RadiologyPendingList.aspx")
        End Sub
    End Class
End Namespace
