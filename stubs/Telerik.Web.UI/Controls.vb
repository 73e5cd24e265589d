' Stand-in for Telerik's ASP.NET AJAX controls (Telerik.Web.UI), which no registry here serves.
' It holds only the members that the page uses, each doing its work with plain HTML form fields.
Imports System.Collections.Specialized
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Enum RadComboBoxFilter
        None
        Contains
    End Enum

    Public Class RadComboBoxItem
        Public Property Text As String
        Public Property Value As String
    End Class

    ' Renders its items as a choice list; on postback SelectedValue is the choice that was sent.
    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public ReadOnly Property Items As New List(Of RadComboBoxItem)
        Public Property SelectedValue As String
        Public Property Skin As String
        Public Property AutoPostBack As Boolean
        Public Property MaxHeight As Unit
        Public Property CausesValidation As Boolean
        Public Property DropDownWidth As Unit
        Public Property NoWrap As Boolean
        Public Property Filter As RadComboBoxFilter
        Public Property AllowCustomText As Boolean
        Public Property MarkFirstMatch As Boolean

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Select
            End Get
        End Property

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For Each item As RadComboBoxItem In Items
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                If item.Value = SelectedValue Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                End If
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            SelectedValue = postCollection(postDataKey)
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub
    End Class

    ' The text field of a time picker; it keeps the ID that the page gives it.
    Public Class RadDateInput
        Inherits TextBox
    End Class

    ' Shows its time in its DateInput field, and reads it back from what the user posts there.
    Public Class RadTimePicker
        Inherits WebControl
        Implements INamingContainer

        Public ReadOnly Property DateInput As New RadDateInput
        Public Property Skin As String

        Public Sub New()
            Controls.Add(DateInput)
        End Sub

        Public Property SelectedTime As TimeSpan?
            Get
                Dim time As TimeSpan
                If TimeSpan.TryParse(DateInput.Text, time) Then Return time
                Return Nothing
            End Get
            Set(value As TimeSpan?)
                DateInput.Text = If(value.HasValue, value.Value.ToString("hh\:mm"), "")
            End Set
        End Property
    End Class

End Namespace
