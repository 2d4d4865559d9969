<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogIn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogIn))
        Me.IdUsuario = New System.Windows.Forms.TextBox
        Me.Clave = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btLogIn = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboConexion = New System.Windows.Forms.ComboBox
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.SuspendLayout()
        '
        'IdUsuario
        '
        Me.IdUsuario.Location = New System.Drawing.Point(83, 11)
        Me.IdUsuario.Name = "IdUsuario"
        Me.IdUsuario.Size = New System.Drawing.Size(100, 20)
        Me.IdUsuario.TabIndex = 0
        '
        'Clave
        '
        Me.Clave.Location = New System.Drawing.Point(83, 48)
        Me.Clave.Name = "Clave"
        Me.Clave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Clave.Size = New System.Drawing.Size(100, 20)
        Me.Clave.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Usuario:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Contraseña:"
        '
        'btLogIn
        '
        Me.btLogIn.Location = New System.Drawing.Point(60, 151)
        Me.btLogIn.Name = "btLogIn"
        Me.btLogIn.Size = New System.Drawing.Size(75, 23)
        Me.btLogIn.TabIndex = 3
        Me.btLogIn.Text = "Ingresar"
        Me.btLogIn.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Conexion"
        '
        'cboConexion
        '
        Me.cboConexion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConexion.FormattingEnabled = True
        Me.cboConexion.Location = New System.Drawing.Point(14, 115)
        Me.cboConexion.Name = "cboConexion"
        Me.cboConexion.Size = New System.Drawing.Size(167, 21)
        Me.cboConexion.TabIndex = 2
        '
        'frmLogIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(195, 185)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboConexion)
        Me.Controls.Add(Me.btLogIn)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Clave)
        Me.Controls.Add(Me.IdUsuario)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingreso"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IdUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Clave As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btLogIn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboConexion As System.Windows.Forms.ComboBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
