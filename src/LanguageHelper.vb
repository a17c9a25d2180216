' Switches the thread's culture and re-applies localized resources, loaded for the given form's
' type, to FrmMain's menu, tool and status strips and everything beneath them. Returns False
' instead of throwing, for instance when the culture name is not recognised.
Imports System.ComponentModel

Public Class LanguageHelper

    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean

        Try
            ' Both cultures are set before the resource manager is created, so ApplyResources
            ' picks the resource set of the new UI culture.
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            Dim resources As New System.ComponentModel.ComponentResourceManager(frm.GetType())
            ApplyResouce(FrmMain.MenuStrip, resources)
            ApplyResouce(FrmMain.ToolStrip, resources)
            ApplyResouce(FrmMain.StatusStrip, resources)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As ComponentModel.ComponentResourceManager)
        For Each current As Control In control.Controls
            res.ApplyResources(current, current.Name)
            ApplyResouce(current, res)
            ' ToolStrip items are not in Controls, so strips also get an item pass; DirectCast
            ' selects the ToolStrip overload.
            If current.GetType() Is GetType(ToolStrip) Or current.GetType().IsSubclassOf(GetType(ToolStrip)) Then
                ApplyResouce(DirectCast(current, ToolStrip), res)
            End If

        Next

    End Sub


    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As ComponentModel.ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each current As ToolStripItem In toolstrip.Items
                ApplyResouce(current, resources)
            Next
        End If
    End Sub


    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As ComponentModel.ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        ' Drop-down items such as menu items recurse into their sub-items, so nested menus at any
        ' depth are relabelled.
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim dropDownItem As ToolStripDropDownItem = DirectCast(item, ToolStripDropDownItem)
            If dropDownItem.DropDownItems.Count > 0 Then
                For Each item2 As ToolStripItem In dropDownItem.DropDownItems
                    ApplyResouce(item2, resources)
                Next
            End If
        End If
    End Sub

End Class
