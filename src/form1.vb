Imports System.IO
Public Class Form1
    'Three constants
    ' used for setting the
    ' image shown in the TreeView
    ' These are indexes into ImageList1, so they must follow the order its three images are added.
    Const icoOpen As Integer = 0
    Const icoClose As Integer = 1
    Const icoFile As Integer = 2

    '   cut or copy
    ' - True =copy, False=cut
    Dim copy As Boolean = True

    '   These two variables
    ' are used to hold the
    ' path and filename of
    ' the selected file
    Dim fileName As String
    Dim pathName As String

    ' Main – the entry point for the application.
    '  Application.run( ) starts the message loop.

    Public Shared Sub Main()
        'Start the message loop running and
        'opens the new form
        Application.Run(New Form1())
    End Sub 'Main

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close() 'Terminates the application
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RootNode As New TreeNode() 'This holds the drive node

        Try
            'Set up the node
            RootNode.ImageIndex = icoClose
            RootNode.SelectedImageIndex = icoOpen
            ' Every FullPath starts from this text, so a child reads "\\Windows" until
            ' stripExtraSlash turns it into "\Windows" on the current drive.
            RootNode.Text = "\" 'Root of the current drive
            TreeView1.Nodes.Add(RootNode)

            'Add a dummy node beneath the drive node
            RootNode.Nodes.Add("")

            'Set RootNode as the selected node
            TreeView1.SelectedNode = RootNode

        Catch err As Exception
            MsgBox(err.ToString) 'display any errors
        End Try
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        If e.Node.ImageIndex = icoFile Then Exit Sub 'Exit if it is not a folder

        Try
            ' Clearing first drops the dummy node and any earlier listing, so each expand rereads
            ' the folder from disk.
            e.Node.Nodes.Clear() 'Clear the nodes
            displayChildNodes(e.Node) 'Refill the child nodes
        Catch err As Exception
            MsgBox(err.ToString) 'Display any error messages
        End Try

        'Now, if the node has SubFolders, set its
        'iamges to show that it is open
        If e.Node.GetNodeCount(False) > 0 Then
            e.Node.ImageIndex = icoClose
            e.Node.SelectedImageIndex = icoOpen
        End If
    End Sub

    Private Sub displayChildNodes(ByVal parentNode As System.Windows.Forms.TreeNode)
        Dim dir As New DirectoryInfo(stripExtraSlash(parentNode.FullPath)) 'Current directory object
        Dim SubDir As DirectoryInfo 'Subdirectory to parent
        Dim File As FileInfo 'Files of sub dir.
        Dim dirNode As TreeNode 'New node - represents a subDir
        Dim fileNode As TreeNode 'New node - represents a file.

        ' Folders and files have separate Try blocks so a failure listing one still lets the other
        ' load; folders are added first and so appear above files.
        Try
            'Examine all sub dir of current directory
            For Each SubDir In dir.GetDirectories()

                'Create a new node to put the subDir inside
                dirNode = New TreeNode() 'Create a node
                dirNode.Text = SubDir.Name 'add it
                dirNode.ImageIndex = icoClose 'Appropriate icons
                dirNode.SelectedImageIndex = icoOpen
                parentNode.Nodes.Add(dirNode) 'add it to treeView1
                ' The empty child gives the folder an expand button; BeforeExpand replaces it with
                ' the real contents.
                dirNode.Nodes.Add("") 'add a dummy subDir
            Next SubDir
        Catch err As Exception
            MsgBox(err.ToString) 'Display any errors
        End Try

        Try
            'Examine all the files of the subdirectory
            For Each File In dir.GetFiles()
                'Create a node for a file
                fileNode = New TreeNode() 'Create a node
                fileNode.Text = File.Name 'add it
                fileNode.ImageIndex = icoFile 'Set image
                fileNode.SelectedImageIndex = icoFile
                parentNode.Nodes.Add(fileNode) 'Display it in the treeView1
            Next File
        Catch err As Exception
            MsgBox(err.ToString) 'Display any errors
        End Try
    End Sub

    'Remove extra slash at the beginning of the
    'Path (insured by the .Net framework)
    Public Function stripExtraSlash(ByVal str As String) As String
        ' Mid is 1-based, so "\\Temp\a.txt" becomes "\Temp\a.txt"; the root's bare "\" is kept
        ' because its length is 1.
        If str.Length > 1 And Mid(str, 1, 1) = "\" Then
            stripExtraSlash = Mid(str, 2, str.Length - 1)
        Else
            stripExtraSlash = str
        End If
    End Function

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        ' pathName keeps the full source path, file name included, for File.Copy in paste.
        pathName = stripExtraSlash(TreeView1.SelectedNode.FullPath) 'save the Path
        fileName = TreeView1.SelectedNode.Text 'Save the filename
        copy = True 'Set copy True
        mnuPaste.Enabled = True 'Enable pasting
    End Sub

    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        pathName = stripExtraSlash(TreeView1.SelectedNode.FullPath) 'Save the path
        fileName = TreeView1.SelectedNode.Text 'Save tje filename
        copy = False 'Set copy to false
        mnuPaste.Enabled = True 'Enable pasting
        ' Only the node goes here; the file stays on disk until paste copies it and then deletes
        ' it.
        TreeView1.SelectedNode.Remove() 'Remove it from the TreeView
    End Sub

    Private Sub MnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDelete.Click
        Try
            File.Delete(stripExtraSlash(TreeView1.SelectedNode.FullPath)) 'Delete the File
            TreeView1.SelectedNode.Remove() 'Remove it from the TreeView
        Catch err As Exception
            MsgBox(err.ToString) 'Display any errors
        End Try
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        Try
            ' The copy runs before a cut source is deleted, so a failed copy leaves the original in
            ' place; True overwrites a same-named file in the target folder, but a file is never
            ' copied onto itself, as that would empty it.
            Dim target As String = stripExtraSlash(TreeView1.SelectedNode.FullPath) & "\" & fileName
            If target = pathName Then Throw New IOException(pathName & " is already in this folder")
            File.Copy(pathName, target, True) 'Copy
            Dim fileNode As New TreeNode() 'Add a node
            fileNode.Text = fileName 'Set filename
            fileNode.ImageIndex = icoFile 'Set icon image
            fileNode.SelectedImageIndex = icoFile
            ' An overwritten file has its node already.
            If Not TreeView1.SelectedNode.Nodes.Cast(Of TreeNode)().Any(Function(n) n.Text = fileName) Then TreeView1.SelectedNode.Nodes.Add(fileNode) 'add it to the treeview

            'Is it a copy (or cut)?
            If Not copy Then File.Delete(pathName) 'Delete the file
            ' This allows one paste per Copy or Cut; a failed paste leaves it on.
            mnuPaste.Enabled = False 'Disable the paste option
        Catch err As Exception
            MsgBox(err.ToString) 'Display any errors
        End Try
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim f2 As New Form2()
        f2.Show()
    End Sub
End Class
