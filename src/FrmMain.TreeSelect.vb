' Reacts to a tree selection by closing Define.fr, recording where the node sits, expanding only
' the matching top-level group, and then passing the node to TreeViewEvents.
Imports System.Windows.Forms

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Define.fr.Close()
        ' A top-level node keeps 7: its Parent is Nothing, so reading Parent.Index throws, the
        ' empty Catch swallows it, and pName keeps its earlier value.
        position = 7
        Try
            position = e.Node.Parent.Index
            pName = e.Node.Parent.Name
        Catch
        Finally
            ' Each case lists one label in Simplified Chinese, Traditional Chinese and English;
            ' any other text leaves expansion unchanged.
            Select Case e.Node.Text
                Case "模块配置", "模塊配置", "Module"
                    TreeView1.Nodes(0).Expand()
                    TreeView1.Nodes(1).Collapse()
                    TreeView1.Nodes(2).Collapse()
                Case "模块监控", "模塊監控", "Module Monitoring"
                    TreeView1.Nodes(0).Collapse()
                    TreeView1.Nodes(1).Expand()
                    TreeView1.Nodes(2).Collapse()
                Case "模块校准", "模塊校準", "Module Calibrate"
                    TreeView1.Nodes(0).Collapse()
                    TreeView1.Nodes(1).Collapse()
                    TreeView1.Nodes(2).Expand()
            End Select
            ' The stored selection the tree builders read: 数据校准 (child 1 of top-level node 2)
            ' stays in a rebuild only while it is selected.
            PNodeIndex = If(e.Node.Level = 1, position, -1)
            ChildIndex = e.Node.Index
            TreeViewEvents(e.Node, e)
        End Try
    End Sub
End Class
