Option Explicit On


Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class casualty_casualtyhome_master
        Inherits Global.System.Web.UI.MasterPage

        Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Casualty/CasualtyHome.master"
            Me.ContentPlaceHolders.Add("masterhead")
            Me.ContentPlaceHolders.Add("doctorcontentplaceholder")
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlHead
            __ctrl = New System.Web.UI.HtmlControls.HtmlHead("head")
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            __parser.AddParsedSubObject(New System.Web.UI.HtmlControls.HtmlTitle())
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <style type=""text/css"">" & vbCrLf & "        .hide { display: none; }" & vbCrLf & "    </style>" & vbCrLf))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
            Dim __ctrl As System.Web.UI.ScriptManager
            __ctrl = New System.Web.UI.ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        ' Each placeholder instantiates the content template that the page gives it under its ID.
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlContentPlaceHolder(ByVal id As String) As System.Web.UI.WebControls.ContentPlaceHolder
            Dim __ctrl As System.Web.UI.WebControls.ContentPlaceHolder
            __ctrl = New System.Web.UI.WebControls.ContentPlaceHolder()
            __ctrl.ID = id
            If Not (Me.ContentTemplates Is Nothing) AndAlso Not (Me.ContentTemplates(id) Is Nothing) Then
                CType(Me.ContentTemplates(id), System.Web.UI.ITemplate).InstantiateIn(__ctrl)
            End If
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm
            __ctrl = New System.Web.UI.HtmlControls.HtmlForm()
            __ctrl.ID = "form1"
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            __parser.AddParsedSubObject(Me.__BuildControlScriptManager1())
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            __parser.AddParsedSubObject(Me.__BuildControlContentPlaceHolder("Masterhead"))
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            __parser.AddParsedSubObject(Me.__BuildControlContentPlaceHolder("DoctorContentPlaceHolder"))
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As casualty_casualtyhome_master)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            __parser.AddParsedSubObject(Me.__BuildControl__control2())
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            __parser.AddParsedSubObject(Me.__BuildControlform1())
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub

    End Class
End Namespace
