' Stand-in for the Telerik RadMenu control (Telerik.Web.UI), which no registry serves. It holds only
' the types and members the Header library uses, and renders the menu as nested <ul>/<li>/<a> markup.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Enum ItemFlow
        Vertical
        Horizontal
    End Enum

    Public Enum ExpandDirection
        Auto
        Up
        Down
        Left
        Right
    End Enum

    Public Class RadMenuEventArgs
        Inherits EventArgs
    End Class

    Public Class MenuGroupSettings
        ''' <summary>
        ''' ExpandDirection is stored but never read when rendering, whereas Telerik's RadMenu opens
        ''' child groups in that direction.
        ''' </summary>
        Public Property ExpandDirection As ExpandDirection = ExpandDirection.Auto
    End Class

    Public Class RadMenuItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadMenuItem)

        Private ReadOnly _owner As RadMenuItem

        Friend Sub New(owner As RadMenuItem)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadMenuItem)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
        End Sub

        ''' <summary>The first item, at any depth, whose text is the one given; Nothing when none is.</summary>
        Public Function FindItemByText(text As String) As RadMenuItem
            For Each item As RadMenuItem In Me
                If item.Text = text Then Return item
                Dim found As RadMenuItem = item.Items.FindItemByText(text)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Friend Sub RenderGroup(writer As HtmlTextWriter, cssClass As String)
            writer.Write("<ul class=""" & cssClass & """>")
            For Each item As RadMenuItem In Me
                If item.Visible Then item.RenderItem(writer)
            Next
            writer.Write("</ul>")
        End Sub
    End Class

    Public Class RadMenuItem
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Li)
            Items = New RadMenuItemCollection(Me)
        End Sub

        Public Sub New(text As String, navigateUrl As String)
            Me.New()
            Me.Text = text
            Me.NavigateUrl = navigateUrl
        End Sub

        Public ReadOnly Property Items As RadMenuItemCollection
        Public Property Text As String = String.Empty
        Public Property Value As String = String.Empty
        Public Property NavigateUrl As String = String.Empty
        ''' <summary>
        ''' EnableImageSprite, like RegisterWithScriptManager and Value, is kept but changes nothing
        ''' here.
        ''' </summary>
        Public Property EnableImageSprite As Boolean = True
        Friend Property Owner As RadMenuItem

        ''' <summary>0 for a root item of the menu, 1 for its children, and so on.</summary>
        Public ReadOnly Property Level As Integer
            Get
                Return If(Owner Is Nothing, 0, Owner.Level + 1)
            End Get
        End Property

        Friend Sub RenderItem(writer As HtmlTextWriter)
            Dim css As New List(Of String)
            If Not Width.IsEmpty Then css.Add("width:" & Width.ToString())
            If Not Height.IsEmpty Then css.Add("height:" & Height.ToString())
            If Not ForeColor.IsEmpty Then css.Add("color:" & System.Drawing.ColorTranslator.ToHtml(ForeColor))
            If Font.Bold Then css.Add("font-weight:bold")
            For Each key As String In Style.Keys
                css.Add(key & ":" & Style(key))
            Next
            writer.Write("<li class=""rmItem"">")
            writer.AddAttribute(HtmlTextWriterAttribute.Href, If(Enabled, NavigateUrl, "#"))
            writer.AddAttribute(HtmlTextWriterAttribute.Class, Trim("rmLink " & CssClass))
            If css.Count > 0 Then writer.AddAttribute(HtmlTextWriterAttribute.Style, String.Join(";", css))
            writer.RenderBeginTag(HtmlTextWriterTag.A)
            writer.WriteEncodedText(Text)
            writer.RenderEndTag()
            If Items.Count > 0 Then Items.RenderGroup(writer, "rmGroup")
            writer.Write("</li>")
        End Sub
    End Class

    Public Class RadMenu
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Public ReadOnly Property Items As New RadMenuItemCollection(Nothing)

        Public Property RegisterWithScriptManager As Boolean = True
        Public Property Flow As ItemFlow = ItemFlow.Horizontal
        Public ReadOnly Property DefaultGroupSettings As New MenuGroupSettings()

        ''' <summary>
        ''' Only nested lists and links are written, with no client script, so groups do not open or
        ''' close on hover as they do in Telerik's RadMenu.
        ''' </summary>
        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ID)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadMenu RadMenu_" & Flow.ToString())
            If Font.Bold Then writer.AddStyleAttribute(HtmlTextWriterStyle.FontWeight, "bold")
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            Items.RenderGroup(writer, "rmRootGroup rm" & Flow.ToString())
            writer.RenderEndTag()
        End Sub
    End Class

End Namespace
