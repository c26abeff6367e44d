<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaConsultarFicheros
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvLibros = New System.Windows.Forms.DataGridView()
        Me.BarradeBusquedaLibros1 = New barradeBusquedaLibros()
        CType(Me.dgvLibros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvLibros
        '
        Me.dgvLibros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvLibros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLibros.Location = New System.Drawing.Point(2, 57)
        Me.dgvLibros.Name = "dgvLibros"
        Me.dgvLibros.Size = New System.Drawing.Size(584, 405)
        Me.dgvLibros.TabIndex = 1
        '
        'BarradeBusquedaLibros1
        '
        Me.BarradeBusquedaLibros1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BarradeBusquedaLibros1.fuenteTextoBusqueda = Nothing
        Me.BarradeBusquedaLibros1.fuenteTextoCombo = Nothing
        Me.BarradeBusquedaLibros1.Location = New System.Drawing.Point(2, -4)
        Me.BarradeBusquedaLibros1.Name = "BarradeBusquedaLibros1"
        Me.BarradeBusquedaLibros1.Size = New System.Drawing.Size(584, 55)
        Me.BarradeBusquedaLibros1.TabIndex = 2
        '
        'FormaConsultarFicheros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(587, 464)
        Me.Controls.Add(Me.BarradeBusquedaLibros1)
        Me.Controls.Add(Me.dgvLibros)
        Me.Name = "FormaConsultarFicheros"
        Me.Text = "Consultar Ficheros"
        CType(Me.dgvLibros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvLibros As System.Windows.Forms.DataGridView
    Friend WithEvents BarradeBusquedaLibros1 As FendeTec.barradeBusquedaLibros
End Class
