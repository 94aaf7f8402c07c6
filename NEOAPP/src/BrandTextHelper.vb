''' <summary>
''' Applies the build's brand to the texts the user sees: each brand name in BrandNames is shown
''' as the name it maps to. This build shows the maker's own names, so the table is empty and the
''' texts stay as written.
''' </summary>
Public Module BrandTextHelper

    Public ReadOnly BrandNames As New Dictionary(Of String, String)

    Public Function BrandText(ByVal text As String) As String
        If String.IsNullOrEmpty(text) Then Return text
        For Each name As KeyValuePair(Of String, String) In BrandNames
            text = text.Replace(name.Key, name.Value)
        Next
        Return text
    End Function

    ''' <summary>Brands the control's text and, recursively, the texts of its children.</summary>
    Public Sub BrandTextControl(ByVal ctrl As Control)
        If ctrl Is Nothing Then Return
        ctrl.Text = BrandText(ctrl.Text)
        For Each child As Control In ctrl.Controls
            BrandTextControl(child)
        Next
        If TypeOf ctrl Is ToolStrip Then BrandTextToolStrip(DirectCast(ctrl, ToolStrip))
    End Sub

    Public Sub BrandTextToolStrip(ByVal strip As ToolStrip)
        If strip Is Nothing Then Return
        BrandTextItems(strip.Items)
    End Sub

    Private Sub BrandTextItems(ByVal items As ToolStripItemCollection)
        For Each item As ToolStripItem In items
            item.Text = BrandText(item.Text)
            If TypeOf item Is ToolStripDropDownItem Then BrandTextItems(DirectCast(item, ToolStripDropDownItem).DropDownItems)
        Next
    End Sub
End Module
