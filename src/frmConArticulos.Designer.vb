<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConArticulos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConArticulos))
        Me.txtConsulta = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tdbgArticulos = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.tdbgPresentaciones = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.tdbgExistencias = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.tdbgArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbgPresentaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbgExistencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtConsulta
        '
        Me.txtConsulta.Location = New System.Drawing.Point(12, 27)
        Me.txtConsulta.Name = "txtConsulta"
        Me.txtConsulta.Size = New System.Drawing.Size(516, 20)
        Me.txtConsulta.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(236, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ingrese un Critero de Busqueda y Presione Enter"
        '
        'tdbgArticulos
        '
        Me.tdbgArticulos.AllowUpdate = False
        Me.tdbgArticulos.BackColor = System.Drawing.SystemColors.Control
        Me.tdbgArticulos.DirectionAfterEnter = C1.Win.C1TrueDBGrid.DirectionAfterEnterEnum.MoveNext
        Me.tdbgArticulos.FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.Flat
        Me.tdbgArticulos.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdbgArticulos.GroupByCaption = "Drag a column header here to group by that column"
        Me.tdbgArticulos.Images.Add(CType(resources.GetObject("tdbgArticulos.Images"), System.Drawing.Image))
        Me.tdbgArticulos.Location = New System.Drawing.Point(15, 70)
        Me.tdbgArticulos.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.tdbgArticulos.Name = "tdbgArticulos"
        Me.tdbgArticulos.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tdbgArticulos.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tdbgArticulos.PreviewInfo.ZoomFactor = 75
        Me.tdbgArticulos.PrintInfo.PageSettings = CType(resources.GetObject("tdbgArticulos.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tdbgArticulos.Size = New System.Drawing.Size(513, 109)
        Me.tdbgArticulos.TabIndex = 2
        Me.tdbgArticulos.Text = "C1TrueDBGrid1"
        Me.tdbgArticulos.PropBag = resources.GetString("tdbgArticulos.PropBag")
        '
        'tdbgPresentaciones
        '
        Me.tdbgPresentaciones.AllowUpdate = False
        Me.tdbgPresentaciones.BackColor = System.Drawing.SystemColors.Control
        Me.tdbgPresentaciones.DirectionAfterEnter = C1.Win.C1TrueDBGrid.DirectionAfterEnterEnum.MoveNext
        Me.tdbgPresentaciones.FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.Flat
        Me.tdbgPresentaciones.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdbgPresentaciones.GroupByCaption = "Drag a column header here to group by that column"
        Me.tdbgPresentaciones.Images.Add(CType(resources.GetObject("tdbgPresentaciones.Images"), System.Drawing.Image))
        Me.tdbgPresentaciones.Location = New System.Drawing.Point(15, 198)
        Me.tdbgPresentaciones.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.tdbgPresentaciones.Name = "tdbgPresentaciones"
        Me.tdbgPresentaciones.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tdbgPresentaciones.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tdbgPresentaciones.PreviewInfo.ZoomFactor = 75
        Me.tdbgPresentaciones.PrintInfo.PageSettings = CType(resources.GetObject("tdbgPresentaciones.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tdbgPresentaciones.Size = New System.Drawing.Size(513, 109)
        Me.tdbgPresentaciones.TabIndex = 3
        Me.tdbgPresentaciones.PropBag = resources.GetString("tdbgPresentaciones.PropBag")
        '
        'tdbgExistencias
        '
        Me.tdbgExistencias.AllowUpdate = False
        Me.tdbgExistencias.BackColor = System.Drawing.SystemColors.Control
        Me.tdbgExistencias.DirectionAfterEnter = C1.Win.C1TrueDBGrid.DirectionAfterEnterEnum.MoveNext
        Me.tdbgExistencias.FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.Flat
        Me.tdbgExistencias.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdbgExistencias.GroupByCaption = "Drag a column header here to group by that column"
        Me.tdbgExistencias.Images.Add(CType(resources.GetObject("tdbgExistencias.Images"), System.Drawing.Image))
        Me.tdbgExistencias.Location = New System.Drawing.Point(15, 328)
        Me.tdbgExistencias.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.tdbgExistencias.Name = "tdbgExistencias"
        Me.tdbgExistencias.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tdbgExistencias.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tdbgExistencias.PreviewInfo.ZoomFactor = 75
        Me.tdbgExistencias.PrintInfo.PageSettings = CType(resources.GetObject("tdbgExistencias.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tdbgExistencias.Size = New System.Drawing.Size(513, 109)
        Me.tdbgExistencias.TabIndex = 5
        Me.tdbgExistencias.PropBag = resources.GetString("tdbgExistencias.PropBag")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(190, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(338, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Seleccione un Articulo y presione [Enter] para mostrar Presentaciones."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 14)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Artículos"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Presentaciones"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(178, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(350, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Seleccione una Presentación y presione [Enter] para mostrar existencias."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 311)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 14)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Existencias"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmConArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 449)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tdbgExistencias)
        Me.Controls.Add(Me.tdbgPresentaciones)
        Me.Controls.Add(Me.tdbgArticulos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtConsulta)
        Me.MaximizeBox = False
        Me.Name = "frmConArticulos"
        Me.Text = "Consulta de Precios y Existencias"
        CType(Me.tdbgArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbgPresentaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbgExistencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtConsulta As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tdbgArticulos As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents tdbgPresentaciones As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents tdbgExistencias As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
