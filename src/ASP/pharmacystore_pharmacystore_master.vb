Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
'The compiled class of PharmacyStore.master, which the precompiled site runs.
Public Class pharmacystore_pharmacystore_master
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' Registers the two regions a content page may fill. A content page that supplies a region not
    ''' listed here is rejected when the master is applied, and the names are compared in lower
    ''' case, which is why the builders below can use mixed-case ids for the same regions.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PharmacyStore/PharmacyStore.master"
        Me.ContentPlaceHolders.Add("masterhead")
        Me.ContentPlaceHolders.Add("doctorcontentplaceholder")
    End Sub

    ''' <summary>
    ''' Fills the new placeholder from the content page's template stored under the same id, so the
    ''' page's markup ends up at this spot inside the master's tree.
    ''' </summary>
    Private Function __BuildControlPlaceHolder(ByVal id As String) As ContentPlaceHolder
        Dim ctrl As New ContentPlaceHolder()
        ctrl.ID = id
        Me.InstantiateInContentPlaceHolder(ctrl, CType(Me.ContentTemplates(id), ITemplate))
        Return ctrl
    End Function

    Private Function __BuildControlHead() As HtmlHead
        Dim ctrl As New HtmlHead("head")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(New HtmlTitle())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder("Masterhead"))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Return ctrl
    End Function

    ''' <summary>
    ''' The ScriptManager is added before the content region so that it comes ahead of any
    ''' UpdatePanel the page puts there. The page's UpdatePanel2 needs a ScriptManager placed
    ''' earlier on the page.
    ''' </summary>
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As New HtmlForm()
        Dim scriptManager As New ScriptManager()
        Dim parser As IParserAccessor = ctrl
        ctrl.ID = "form1"
        scriptManager.ID = "ScriptManager1"
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder("DoctorContentPlaceHolder"))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Assembles the master in markup order. The literals supply the doctype and the html and body
    ''' tags around the head and the form, so every page content control lands inside form1.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Dim parser As IParserAccessor = Me
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
        parser.AddParsedSubObject(Me.__BuildControlHead())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlform1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub
End Class
End Namespace
