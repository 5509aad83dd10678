' Switches the current thread's culture and re-applies a form's localized resources to the form
' and to every nested control, tool-strip item and drop-down item. Three overloads walk the tree
' recursively and share one resource manager.
Imports System.Timers
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel
Imports System.Globalization
Imports System.Resources
Public Class LanguageHelper
    ''' <summary>
    ''' Returns False on any exception, such as an unrecognized culture name, and the thread culture
    ''' may already have changed by then.
    ''' </summary>
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean
        Try
            Thread.CurrentThread.CurrentUICulture = CultureInfo.GetCultureInfo(languageName)
            Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo(languageName)
            Dim rm As New System.ComponentModel.ComponentResourceManager(frm.GetType())
            ' "$this" is the resource key for the form's own properties, while children are keyed
            ' by their Name.
            rm.ApplyResources(frm, "$this")
            ApplyResouce(frm, rm)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As ComponentResourceManager)
        For Each ctr As Control In control.Controls
            ' The MDI pages inside FrmMain's MdiClient take their own resources (changeLanguage).
            If TypeOf ctr Is MdiClient Then Continue For
            res.ApplyResources(ctr, ctr.Name)
            ApplyResouce(ctr, res)
            ' Tool-strip items are not in Controls, so each strip also has its Items walked by the
            ' ToolStrip overload.
            If ctr.[GetType]() Is GetType(ToolStrip) Or ctr.[GetType]().IsSubclassOf(GetType(ToolStrip)) Then
                ApplyResouce(CType((ctr), ToolStrip), res)
            End If
        Next
    End Sub
    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub
    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        ' Drop-down items hold nested menus, so recursing here covers submenus at any depth.
        If (item.[GetType]().IsSubclassOf(GetType(ToolStripDropDownItem))) Then
            Dim tdi As ToolStripDropDownItem = CType(item, ToolStripDropDownItem)
            If tdi.DropDownItems.Count > 0 Then
                For Each itemc As ToolStripItem In tdi.DropDownItems
                    ApplyResouce(itemc, resources)
                Next
            End If
        End If
    End Sub
End Class
