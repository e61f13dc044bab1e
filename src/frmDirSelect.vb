Imports System
Imports System.IO

Public Class frmDirSelect
 ''' <summary>
 ''' Runs every time the form is activated, so the tree is cleared and rebuilt from the user's
 ''' personal folder to show the current folder layout.
 ''' </summary>
 Private Sub frmDirSelect_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
  If treDirectory.Nodes.Count > 0 Then treDirectory.Nodes.Clear()
  treDirectory.Nodes.Add(Environment.GetFolderPath(Environment.SpecialFolder.Personal))
  PopulateTreeView(treDirectory.Nodes(0).Text, treDirectory.Nodes(0))
 End Sub

 ''' <summary>
 ''' Recursively adds one child node per subfolder of directoryValue. Each node's text is the full
 ''' path returned by GetDirectories, and AfterSelect copies that text straight into txtPath.
 ''' </summary>
 Public Sub PopulateTreeView(ByVal directoryValue As String, ByVal parentNode As TreeNode)
  Dim directoryArray As String()
  Try
   directoryArray = Directory.GetDirectories(directoryValue)
   If directoryArray.Length <> 0 Then
    Dim directoryName As String
    For Each directoryName In directoryArray
     Dim childNode As New TreeNode(directoryName)
     parentNode.Nodes.Add(childNode)
     PopulateTreeView(directoryName, childNode)
    Next directoryName
   End If
  Catch unauthorizedException As UnauthorizedAccessException
   ' A folder that can't be listed gets a single "Access Denied" child, and the scan of the other
   ' folders goes on.
   parentNode.Nodes.Add("Access Denied")
  End Try
 End Sub
 Private Sub frmDirSelect_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
  ' The path is stored only when it names an existing folder, so typed text or "Access Denied" is
  ' ignored.
  If Directory.Exists(txtPath.Text) Then
   frmTransIn.txtDataPath.Text = txtPath.Text
   gsDataDirectory = txtPath.Text
  End If
 End Sub

 Private Sub treDirectory_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treDirectory.AfterSelect
  txtPath.Text = treDirectory.SelectedNode.Text
 End Sub

 Private Sub MenuDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDone.Click
  If Directory.Exists(txtPath.Text) Then
   frmTransIn.txtDataPath.Text = txtPath.Text
   gsDataDirectory = txtPath.Text
  End If
  Hide()
 End Sub

 Private Sub MenuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCancel.Click
  Hide()
 End Sub

End Class
