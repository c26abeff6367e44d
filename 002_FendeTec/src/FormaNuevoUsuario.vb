''' <summary>
''' Creates, edits and deletes a user together with the menu permissions, which are shown as a
''' checkable tree. On load, a non-empty nombreUsuario fills the fields from the stored user and
''' checks the nodes that user holds, and an empty one leaves a blank form with the full unchecked
''' menu tree. Aceptar inserts the user if the name is not stored yet, or updates the user and wipes
''' their permissions; in both cases it then writes one permission per checked node found by a
''' recursive walk. Eliminar removes the permissions and then the user. The tree is built level by
''' level from menu records, starting at parent id zero, and checking a node pushes that state down
''' to its descendants.
''' </summary>
Public Class FormaNuevoUsuario
    Inherits FendeTec.FormaBaseCRUD
    Private OLDUsuario As datos.usuario
    ''' <summary>
    ''' Callers set this before showing the form. It decides whether cargarDatos checks the user's
    ''' permissions and locks the tree, and whether Aceptar closes the form after saving.
    ''' </summary>
    Public tipodepantalla As Integer = tipoPantalla.nuevoregistro
    Public Property nombreUsuario As String = String.Empty
    Private Sub FormaNuevoUsuario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A name set before Load means an existing user is opened; an empty name starts a new
        ' record with Aceptar enabled and Modificar disabled.
        If nombreUsuario.Length > 0 Then
            cargarDatos(nombreUsuario)
        Else
            cargarDatos()
            btnModificar.Enabled = False
            btnAceptar.Enabled = True
        End If

        ' These buttons are wired here in code rather than with Handles, after the fields have
        ' been filled.
        AddHandler btnAceptar.Click, AddressOf aceptar_Click
        AddHandler btnModificar.Click, AddressOf modificar_Click
        AddHandler btnEliminar.Click, AddressOf eliminar_Click
    End Sub
    Private Sub aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' This repeats the Validating check, because that event runs only after focus has left
            ' the confirmation box.
            If txtClave.Text <> txtConfirmacionClave.Text Then
                MessageBox.Show("Clave y confirmación son diferentes", "Mensaje", MessageBoxButtons.OK)
                txtClave.Text = ""
                txtConfirmacionClave.Text = ""
                Return
            End If

            ' grabarRegistro rethrows any failure, so a failed save skips the clearing and the
            ' success message below and reaches the Catch.
            grabarRegistro()

            limpiarTextos()
            ' PopulateTreeView only adds nodes, so the old tree must be cleared first; the rebuilt
            ' tree carries no user's checks.
            TreeViewMenu.Nodes.Clear()
            llenarTreeView()
            ' An edit closes the form once saved, while a new record keeps it open for the next
            ' user.
            If tipodepantalla = tipoPantalla.modificacion Then
                MessageBox.Show("Registro modificado con exito")
                Me.Close()
            Else
                MessageBox.Show("Registro agregado con exito")
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try
    End Sub
    Private Sub eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Only OK deletes anything; Cancel leaves the user and the tree untouched.
            Dim resultado As DialogResult = MessageBox.Show("Esta seguro de eliminar usuario", "Mensaje", MessageBoxButtons.OKCancel)
            If resultado = DialogResult.OK Then
                Dim daousuario As Servicios.dataAccessHandler.DALUSUARIO = New Servicios.dataAccessHandler.DALUSUARIO
                ' The permissions go first: the next user created takes this id again.
                eliminarPermisos(txtUsuario.Text)
                ' If eliminar returns False, no message is shown and the fields stay as they were.
                Dim respuesta As Boolean = daousuario.eliminar(txtUsuario.Text)
                If respuesta Then
                    MessageBox.Show("Usuario eliminado con exito", "Mensaje", MessageBoxButtons.OK)
                    limpiarTextos()
                    TreeViewMenu.Nodes.Clear()
                    llenarTreeView()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try
    End Sub
    Private Sub modificar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Modificar only unlocks the tree that cargarDatos disabled in edit mode; saving still
            ' happens through Aceptar.
            TreeViewMenu.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The icon beside the user name opens the user search; the user picked there opens for editing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim forma As New FormaBuscarUsuarios
        forma.tipodePantalla = tipoPantalla.modificacion
        forma.ShowDialog()
    End Sub
    Private Sub limpiarTextos()
        ' Me.Controls holds only the form's direct children, so a text box placed inside a
        ' container is not cleared.
        For Each c As Control In Me.Controls
            If TypeOf (c) Is TextBox Then
                c.Text = ""
            End If
        Next
    End Sub
    Private Sub cargarDatos(nombreUsuario As String)
        Dim daousuario As Servicios.dataAccessHandler.DALUSUARIO = New Servicios.dataAccessHandler.DALUSUARIO
        Dim usuario As datos.usuario = daousuario.listar_usuario(nombreUsuario)
        Me.txtUsuario.Text = usuario.nombreusuario
        ' The name is locked because it is the key for existe, modificar and the permission calls;
        ' a changed name would make Aceptar insert a new user instead.
        Me.txtUsuario.Enabled = False

        Me.txtEmail.Text = usuario.emailusuario


        ' With both password boxes disabled and empty they always match, so Aceptar passes an
        ' empty string to modificar, which then keeps the stored password.
        Me.txtClave.Enabled = False
        Me.txtConfirmacionClave.Enabled = False
        ' In edit mode the tree shows this user's permissions and stays locked until Modificar is
        ' pressed; otherwise the full tree is shown unchecked.
        If tipodepantalla = tipoPantalla.modificacion Then
            llenarTreeView(nombreUsuario)
            Me.TreeViewMenu.Enabled = False
        Else
            llenarTreeView()
        End If

    End Sub
    Private Sub cargarDatos()

        ' A new record lets the name be typed; the password boxes keep their designer state.
        Me.txtUsuario.Enabled = True
        llenarTreeView()

    End Sub
    Private Sub grabarRegistro()
        Try
            Dim daousuario As Servicios.dataAccessHandler.DALUSUARIO = New Servicios.dataAccessHandler.DALUSUARIO
            ' existe chooses insert or update. A new user gets permissions only if insertar
            ' returns True. An existing user has all permissions deleted first, so the stored set
            ' ends up equal to the checked nodes.
            If Not daousuario.existe(txtUsuario.Text) Then
                If daousuario.insertar(txtUsuario.Text, txtEmail.Text, txtClave.Text) Then
                    grabarPermisos(txtUsuario.Text)
                End If
            Else
                daousuario.modificar(txtUsuario.Text, txtEmail.Text, txtClave.Text)
                eliminarPermisos(txtUsuario.Text)
                grabarPermisos(txtUsuario.Text)
            End If
        Catch ex As Exception
            ' Throw keeps the original stack trace and hands the error to aceptar_Click.
            Throw
        End Try
    End Sub
    Private Sub grabarPermisos(ByVal nombreusuario As String)
        ' Walks the whole tree and inserts one permission for each checked node.
        recorridoDeTreeView(Me.TreeViewMenu)
    End Sub
    Private Sub eliminarPermisos(ByVal nombreusuario As String)
        Dim daousuario As Servicios.dataAccessHandler.DALUSUARIO = New Servicios.dataAccessHandler.DALUSUARIO
        daousuario.eliminar_permiso(nombreusuario)
    End Sub
    Private Sub recorridoRecursivo(ByVal n As TreeNode)
        ' The node's text, which is the menu alias, is stored as the permission. Children are
        ' visited whatever the parent's state, so with root A unchecked and child B checked, only
        ' B is inserted.
        If n.Checked Then
            Dim daousuario = New Servicios.dataAccessHandler.DALUSUARIO
            daousuario.insertar_permiso(Me.txtUsuario.Text, n.Text)
        End If
        For Each nodo As TreeNode In n.Nodes
            recorridoRecursivo(nodo)
        Next
    End Sub
    Private Sub recorridoDeTreeView(ByVal aTreeView As TreeView)
        '' First, for every node at the root of the
        '' tree view, call the recursive method.
        For Each nodo As TreeNode In aTreeView.Nodes
            recorridoRecursivo(nodo)
        Next
    End Sub
    Private Sub llenarTreeView()
        ' Parent id 0 marks the top-level menus.
        PopulateTreeView(0, Nothing)
    End Sub
    Private Sub llenarTreeView(ByVal nombreusuario As String)
        PopulateTreeView(0, Nothing, nombreusuario)
    End Sub
    Private Sub PopulateTreeView(ByVal parentId As Integer, ByVal parentNode As TreeNode)
        Dim daomenu As Servicios.dataAccessHandler.DALMENU = New Servicios.dataAccessHandler.DALMENU
        ' Each returned entry is added under parentNode, and its own Idmenu is then used as the
        ' parent id for the next level; the recursion ends when listar returns nothing.
        Dim menu As IEnumerable(Of datos.Menu) = daomenu.listar(parentId)
        '' Add child nodes.
        For Each m As datos.Menu In menu.ToList
            Dim current As TreeNode
            ' Sets the text, primary key value, and index image for
            ' the current node.
            If parentNode Is Nothing Then
                ' Top-level nodes use image index 1 and nested ones index 0; the node key is
                ' Idmenu as text.
                current = TreeViewMenu.Nodes.Add(m.Idmenu.ToString(), m.Alias, 1)
            Else
                current = parentNode.Nodes.Add(m.Idmenu.ToString(), m.Alias, 0)
            End If
            '' Call PopulateTreeview recursively.

            PopulateTreeView(m.Idmenu, current)
        Next
    End Sub
    Private Sub PopulateTreeView(ByVal parentId As Integer, ByVal parentNode As TreeNode, ByVal nombreusuario As String)
        Dim daomenu As Servicios.dataAccessHandler.DALMENU = New Servicios.dataAccessHandler.DALMENU
        Dim menu As IEnumerable(Of datos.Menu) = daomenu.listar(parentId)
        
        '' Add child nodes.
        For Each m As datos.Menu In menu.ToList
            Dim current As TreeNode
            ' Sets the text, primary key value, and index image for
            ' the current node.
            If parentNode Is Nothing Then
                current = TreeViewMenu.Nodes.Add(m.Idmenu.ToString(), m.Alias, 1)
                ' Checked is set before this node's children are added, so the AfterCheck cascade
                ' finds no children here, and each child's state comes from its own permission
                ' query.
                If permisoUsuario(nombreusuario, m.Alias) Then
                    current.Checked = True
                End If
            Else
                current = parentNode.Nodes.Add(m.Idmenu.ToString(), m.Alias, 0)
                If permisoUsuario(nombreusuario, m.Alias) Then
                    current.Checked = True
                End If
            End If
            '' Call PopulateTreeview recursively.

            PopulateTreeView(m.Idmenu, current, nombreusuario)
        Next
    End Sub
    Private Function permisoUsuario(ByVal nombreusuario As String, ByVal aliasmenu As String) As Boolean
        Dim daousuario As Servicios.dataAccessHandler.DALUSUARIO = New Servicios.dataAccessHandler.DALUSUARIO
        ' One query per node: a tree of 20 menus makes 20 calls to tiene_permiso.
        If daousuario.tiene_permiso(nombreusuario, aliasmenu) Then
            Return True
        End If
        Return False
    End Function
    Private Sub TreeViewMenu_AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeViewMenu.AfterCheck
        Try
            ' Redrawing is suspended during the cascade, and Finally makes sure EndUpdate runs
            ' even if setting a child throws.
            e.Node.TreeView.BeginUpdate()
            ' Leaf nodes have nothing to cascade to.
            If e.Node.Nodes.Count > 0 Then

                'Check or uncheck all of its children
                CheckedOrUnCheckedNodes(e.Node, e.Node.Nodes)
            End If
        Finally
            e.Node.TreeView.EndUpdate()
        End Try
       
    End Sub
    Private Sub CheckedOrUnCheckedNodes(parentNode As TreeNode, nodes As TreeNodeCollection)
        If nodes.Count > 0 Then
        For Each Node As TreeNode In nodes

            ' Setting a child can raise AfterCheck for it again. Because the original parentNode
            ' is passed down, every descendant still receives the same state.
            Node.Checked = parentNode.Checked

            'Next, we need to worry about this node's children.
            CheckedOrUnCheckedNodes(parentNode, Node.Nodes)
        Next
        End If
    End Sub

    ''' <summary>
    ''' Both boxes are cleared on a mismatch, so the password has to be typed again, and focus stays
    ''' in the box: a click on Aceptar that moved focus here does not run with the cleared boxes.
    ''' </summary>
    Private Sub txtConfirmacionClave_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtConfirmacionClave.Validating
        ' A mismatch clears both boxes and cancels validation; with Cancel set, focus stays in the
        ' confirmation box.
        If txtClave.Text <> txtConfirmacionClave.Text Then
            MessageBox.Show("Clave y confirmación son diferentes", "Mensaje", MessageBoxButtons.OK)
            txtClave.Text = ""
            txtConfirmacionClave.Text = ""
            e.Cancel = True
        End If
    End Sub
End Class
