Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' The laundry master page as ASP.NET compiles it from ~/Laundry/LaundyHome.master: the head
    ''' and ContentPlaceHolder1 placeholders and the one server form with its ScriptManager.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class laundry_laundyhome_master
        Inherits MasterPage

        Protected WithEvents head As ContentPlaceHolder
        Protected WithEvents form1 As HtmlForm
        Protected WithEvents ScriptManager1 As ScriptManager
        Protected WithEvents ContentPlaceHolder1 As ContentPlaceHolder

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Laundry/LaundyHome.master"
            ContentPlaceHolders.Add("head")
            ContentPlaceHolders.Add("contentplaceholder1")
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildPlaceHolder(id As String) As ContentPlaceHolder
            Dim ctrl As New ContentPlaceHolder()
            ctrl.ID = id
            If ContentTemplates IsNot Nothing AndAlso ContentTemplates(id) IsNot Nothing Then
                InstantiateInContentPlaceHolder(ctrl, CType(ContentTemplates(id), ITemplate))
            End If
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHead() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            head = BuildPlaceHolder("head")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New HtmlTitle())
            parser.AddParsedSubObject(head)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildForm1() As HtmlForm
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            ScriptManager1 = New ScriptManager()
            ScriptManager1.ID = "ScriptManager1"
            ContentPlaceHolder1 = BuildPlaceHolder("ContentPlaceHolder1")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(ScriptManager1)
            parser.AddParsedSubObject(ContentPlaceHolder1)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            parser.AddParsedSubObject(BuildHead())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf))
            parser.AddParsedSubObject(BuildForm1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub
    End Class
End Namespace
