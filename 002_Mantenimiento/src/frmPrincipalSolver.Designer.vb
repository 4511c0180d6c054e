<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipalSolver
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipalSolver))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_Telefonos = New System.Windows.Forms.Label()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.fr_menu = New System.Windows.Forms.Panel()
        Me.lblSalones = New System.Windows.Forms.Button()
        Me.btnSalones = New System.Windows.Forms.Button()
        Me.lblPrecios = New System.Windows.Forms.Button()
        Me.lblZonas = New System.Windows.Forms.Button()
        Me.lblProductosElaborados = New System.Windows.Forms.Button()
        Me.lblSubFamilias = New System.Windows.Forms.Button()
        Me.lblFamilias = New System.Windows.Forms.Button()
        Me.lblPromocionFast = New System.Windows.Forms.Button()
        Me.lblFPago = New System.Windows.Forms.Button()
        Me.lblEmpleados = New System.Windows.Forms.Button()
        Me.lblClientes = New System.Windows.Forms.Button()
        Me.lblProductos = New System.Windows.Forms.Button()
        Me.lblProveedores = New System.Windows.Forms.Button()
        Me.btnPromocionFast = New System.Windows.Forms.Button()
        Me.btnZonas = New System.Windows.Forms.Button()
        Me.btnPrecios = New System.Windows.Forms.Button()
        Me.btnSubFamilias = New System.Windows.Forms.Button()
        Me.btnFPago = New System.Windows.Forms.Button()
        Me.btnProductosElaborados = New System.Windows.Forms.Button()
        Me.btnProductos = New System.Windows.Forms.Button()
        Me.btnFamilias = New System.Windows.Forms.Button()
        Me.btnEmpleados = New System.Windows.Forms.Button()
        Me.btnClientes = New System.Windows.Forms.Button()
        Me.btnProveedores = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.fr_SeparacionH3 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_menu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "GestionalSolver"
        Me.NotifyIcon1.Visible = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(49, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(199, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "info@evdatec.com"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(65, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 18)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "www.evdatec.com"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Telefonos
        '
        Me.lbl_Telefonos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lbl_Telefonos.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Telefonos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_Telefonos.Location = New System.Drawing.Point(51, 133)
        Me.lbl_Telefonos.Name = "lbl_Telefonos"
        Me.lbl_Telefonos.Size = New System.Drawing.Size(200, 18)
        Me.lbl_Telefonos.TabIndex = 3
        Me.lbl_Telefonos.Text = "91 101 36 46  62 766 116 2"
        Me.lbl_Telefonos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'fr_menu
        '
        Me.fr_menu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fr_menu.Controls.Add(Me.lblSalones)
        Me.fr_menu.Controls.Add(Me.btnSalones)
        Me.fr_menu.Controls.Add(Me.lblPrecios)
        Me.fr_menu.Controls.Add(Me.lblZonas)
        Me.fr_menu.Controls.Add(Me.lblProductosElaborados)
        Me.fr_menu.Controls.Add(Me.lblSubFamilias)
        Me.fr_menu.Controls.Add(Me.lblFamilias)
        Me.fr_menu.Controls.Add(Me.lblPromocionFast)
        Me.fr_menu.Controls.Add(Me.lblFPago)
        Me.fr_menu.Controls.Add(Me.lblEmpleados)
        Me.fr_menu.Controls.Add(Me.lblClientes)
        Me.fr_menu.Controls.Add(Me.lblProductos)
        Me.fr_menu.Controls.Add(Me.lblProveedores)
        Me.fr_menu.Controls.Add(Me.btnPromocionFast)
        Me.fr_menu.Controls.Add(Me.btnZonas)
        Me.fr_menu.Controls.Add(Me.btnPrecios)
        Me.fr_menu.Controls.Add(Me.btnSubFamilias)
        Me.fr_menu.Controls.Add(Me.btnFPago)
        Me.fr_menu.Controls.Add(Me.btnProductosElaborados)
        Me.fr_menu.Controls.Add(Me.btnProductos)
        Me.fr_menu.Controls.Add(Me.btnFamilias)
        Me.fr_menu.Controls.Add(Me.btnEmpleados)
        Me.fr_menu.Controls.Add(Me.btnClientes)
        Me.fr_menu.Controls.Add(Me.btnProveedores)
        Me.fr_menu.Controls.Add(Me.Label2)
        Me.fr_menu.Location = New System.Drawing.Point(306, 1)
        Me.fr_menu.Name = "fr_menu"
        Me.fr_menu.Size = New System.Drawing.Size(710, 512)
        Me.fr_menu.TabIndex = 12
        '
        'lblSalones
        '
        Me.lblSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSalones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSalones.Location = New System.Drawing.Point(447, 348)
        Me.lblSalones.Name = "lblSalones"
        Me.lblSalones.Size = New System.Drawing.Size(225, 60)
        Me.lblSalones.TabIndex = 325
        Me.lblSalones.Text = "Salones"
        Me.lblSalones.UseVisualStyleBackColor = True
        '
        'btnSalones
        '
        Me.btnSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalones.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalones.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSalones.Image = CType(resources.GetObject("btnSalones.Image"), System.Drawing.Image)
        Me.btnSalones.Location = New System.Drawing.Point(381, 348)
        Me.btnSalones.Name = "btnSalones"
        Me.btnSalones.Size = New System.Drawing.Size(67, 60)
        Me.btnSalones.TabIndex = 324
        Me.btnSalones.UseVisualStyleBackColor = True
        '
        'lblPrecios
        '
        Me.lblPrecios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPrecios.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrecios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrecios.Location = New System.Drawing.Point(447, 273)
        Me.lblPrecios.Name = "lblPrecios"
        Me.lblPrecios.Size = New System.Drawing.Size(225, 60)
        Me.lblPrecios.TabIndex = 285
        Me.lblPrecios.Text = "Precios"
        Me.lblPrecios.UseVisualStyleBackColor = True
        '
        'lblZonas
        '
        Me.lblZonas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblZonas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblZonas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZonas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblZonas.Location = New System.Drawing.Point(111, 423)
        Me.lblZonas.Name = "lblZonas"
        Me.lblZonas.Size = New System.Drawing.Size(225, 60)
        Me.lblZonas.TabIndex = 284
        Me.lblZonas.Text = "Zonas"
        Me.lblZonas.UseVisualStyleBackColor = True
        '
        'lblProductosElaborados
        '
        Me.lblProductosElaborados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProductosElaborados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProductosElaborados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductosElaborados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProductosElaborados.Location = New System.Drawing.Point(111, 198)
        Me.lblProductosElaborados.Name = "lblProductosElaborados"
        Me.lblProductosElaborados.Size = New System.Drawing.Size(225, 60)
        Me.lblProductosElaborados.TabIndex = 283
        Me.lblProductosElaborados.Text = "Prod. Elaborados"
        Me.lblProductosElaborados.UseVisualStyleBackColor = True
        '
        'lblSubFamilias
        '
        Me.lblSubFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSubFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSubFamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubFamilias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSubFamilias.Location = New System.Drawing.Point(111, 348)
        Me.lblSubFamilias.Name = "lblSubFamilias"
        Me.lblSubFamilias.Size = New System.Drawing.Size(225, 60)
        Me.lblSubFamilias.TabIndex = 282
        Me.lblSubFamilias.Text = "Sub Familias"
        Me.lblSubFamilias.UseVisualStyleBackColor = True
        '
        'lblFamilias
        '
        Me.lblFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFamilias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFamilias.Location = New System.Drawing.Point(111, 273)
        Me.lblFamilias.Name = "lblFamilias"
        Me.lblFamilias.Size = New System.Drawing.Size(225, 60)
        Me.lblFamilias.TabIndex = 281
        Me.lblFamilias.Text = "Familias"
        Me.lblFamilias.UseVisualStyleBackColor = True
        '
        'lblPromocionFast
        '
        Me.lblPromocionFast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPromocionFast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPromocionFast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromocionFast.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPromocionFast.Location = New System.Drawing.Point(447, 423)
        Me.lblPromocionFast.Name = "lblPromocionFast"
        Me.lblPromocionFast.Size = New System.Drawing.Size(225, 60)
        Me.lblPromocionFast.TabIndex = 280
        Me.lblPromocionFast.Text = "Promoción Fast"
        Me.lblPromocionFast.UseVisualStyleBackColor = True
        Me.lblPromocionFast.Visible = False
        '
        'lblFPago
        '
        Me.lblFPago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFPago.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFPago.Location = New System.Drawing.Point(447, 198)
        Me.lblFPago.Name = "lblFPago"
        Me.lblFPago.Size = New System.Drawing.Size(225, 60)
        Me.lblFPago.TabIndex = 279
        Me.lblFPago.Text = "Forma Pago"
        Me.lblFPago.UseVisualStyleBackColor = True
        '
        'lblEmpleados
        '
        Me.lblEmpleados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEmpleados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmpleados.Location = New System.Drawing.Point(447, 123)
        Me.lblEmpleados.Name = "lblEmpleados"
        Me.lblEmpleados.Size = New System.Drawing.Size(225, 60)
        Me.lblEmpleados.TabIndex = 278
        Me.lblEmpleados.Text = "Empleados"
        Me.lblEmpleados.UseVisualStyleBackColor = True
        '
        'lblClientes
        '
        Me.lblClientes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblClientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClientes.Location = New System.Drawing.Point(447, 48)
        Me.lblClientes.Name = "lblClientes"
        Me.lblClientes.Size = New System.Drawing.Size(225, 60)
        Me.lblClientes.TabIndex = 277
        Me.lblClientes.Text = "Clientes"
        Me.lblClientes.UseVisualStyleBackColor = True
        '
        'lblProductos
        '
        Me.lblProductos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProductos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProductos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProductos.Location = New System.Drawing.Point(111, 123)
        Me.lblProductos.Name = "lblProductos"
        Me.lblProductos.Size = New System.Drawing.Size(225, 60)
        Me.lblProductos.TabIndex = 276
        Me.lblProductos.Text = "Productos"
        Me.lblProductos.UseVisualStyleBackColor = True
        '
        'lblProveedores
        '
        Me.lblProveedores.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProveedores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProveedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProveedores.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProveedores.Location = New System.Drawing.Point(111, 48)
        Me.lblProveedores.Name = "lblProveedores"
        Me.lblProveedores.Size = New System.Drawing.Size(225, 60)
        Me.lblProveedores.TabIndex = 275
        Me.lblProveedores.Text = "Proveedores"
        Me.lblProveedores.UseVisualStyleBackColor = True
        '
        'btnPromocionFast
        '
        Me.btnPromocionFast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPromocionFast.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPromocionFast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPromocionFast.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPromocionFast.Image = CType(resources.GetObject("btnPromocionFast.Image"), System.Drawing.Image)
        Me.btnPromocionFast.Location = New System.Drawing.Point(381, 423)
        Me.btnPromocionFast.Name = "btnPromocionFast"
        Me.btnPromocionFast.Size = New System.Drawing.Size(67, 60)
        Me.btnPromocionFast.TabIndex = 274
        Me.btnPromocionFast.UseVisualStyleBackColor = True
        Me.btnPromocionFast.Visible = False
        '
        'btnZonas
        '
        Me.btnZonas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZonas.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnZonas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZonas.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnZonas.Image = CType(resources.GetObject("btnZonas.Image"), System.Drawing.Image)
        Me.btnZonas.Location = New System.Drawing.Point(45, 423)
        Me.btnZonas.Name = "btnZonas"
        Me.btnZonas.Size = New System.Drawing.Size(67, 60)
        Me.btnZonas.TabIndex = 273
        Me.btnZonas.UseVisualStyleBackColor = True
        '
        'btnPrecios
        '
        Me.btnPrecios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrecios.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrecios.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPrecios.Image = CType(resources.GetObject("btnPrecios.Image"), System.Drawing.Image)
        Me.btnPrecios.Location = New System.Drawing.Point(381, 273)
        Me.btnPrecios.Name = "btnPrecios"
        Me.btnPrecios.Size = New System.Drawing.Size(67, 60)
        Me.btnPrecios.TabIndex = 272
        Me.btnPrecios.UseVisualStyleBackColor = True
        '
        'btnSubFamilias
        '
        Me.btnSubFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubFamilias.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSubFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubFamilias.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSubFamilias.Image = CType(resources.GetObject("btnSubFamilias.Image"), System.Drawing.Image)
        Me.btnSubFamilias.Location = New System.Drawing.Point(45, 348)
        Me.btnSubFamilias.Name = "btnSubFamilias"
        Me.btnSubFamilias.Size = New System.Drawing.Size(67, 60)
        Me.btnSubFamilias.TabIndex = 271
        Me.btnSubFamilias.UseVisualStyleBackColor = True
        '
        'btnFPago
        '
        Me.btnFPago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFPago.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFPago.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnFPago.Image = CType(resources.GetObject("btnFPago.Image"), System.Drawing.Image)
        Me.btnFPago.Location = New System.Drawing.Point(381, 198)
        Me.btnFPago.Name = "btnFPago"
        Me.btnFPago.Size = New System.Drawing.Size(67, 60)
        Me.btnFPago.TabIndex = 270
        Me.btnFPago.UseVisualStyleBackColor = True
        '
        'btnProductosElaborados
        '
        Me.btnProductosElaborados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProductosElaborados.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnProductosElaborados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProductosElaborados.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnProductosElaborados.Image = CType(resources.GetObject("btnProductosElaborados.Image"), System.Drawing.Image)
        Me.btnProductosElaborados.Location = New System.Drawing.Point(45, 198)
        Me.btnProductosElaborados.Name = "btnProductosElaborados"
        Me.btnProductosElaborados.Size = New System.Drawing.Size(67, 60)
        Me.btnProductosElaborados.TabIndex = 269
        Me.btnProductosElaborados.UseVisualStyleBackColor = True
        '
        'btnProductos
        '
        Me.btnProductos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProductos.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnProductos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProductos.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnProductos.Image = CType(resources.GetObject("btnProductos.Image"), System.Drawing.Image)
        Me.btnProductos.Location = New System.Drawing.Point(45, 123)
        Me.btnProductos.Name = "btnProductos"
        Me.btnProductos.Size = New System.Drawing.Size(67, 60)
        Me.btnProductos.TabIndex = 268
        Me.btnProductos.UseVisualStyleBackColor = True
        '
        'btnFamilias
        '
        Me.btnFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFamilias.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFamilias.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnFamilias.Image = CType(resources.GetObject("btnFamilias.Image"), System.Drawing.Image)
        Me.btnFamilias.Location = New System.Drawing.Point(45, 273)
        Me.btnFamilias.Name = "btnFamilias"
        Me.btnFamilias.Size = New System.Drawing.Size(67, 60)
        Me.btnFamilias.TabIndex = 267
        Me.btnFamilias.UseVisualStyleBackColor = True
        '
        'btnEmpleados
        '
        Me.btnEmpleados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmpleados.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmpleados.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEmpleados.Image = CType(resources.GetObject("btnEmpleados.Image"), System.Drawing.Image)
        Me.btnEmpleados.Location = New System.Drawing.Point(381, 123)
        Me.btnEmpleados.Name = "btnEmpleados"
        Me.btnEmpleados.Size = New System.Drawing.Size(67, 60)
        Me.btnEmpleados.TabIndex = 266
        Me.btnEmpleados.UseVisualStyleBackColor = True
        '
        'btnClientes
        '
        Me.btnClientes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClientes.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClientes.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnClientes.Image = CType(resources.GetObject("btnClientes.Image"), System.Drawing.Image)
        Me.btnClientes.Location = New System.Drawing.Point(381, 48)
        Me.btnClientes.Name = "btnClientes"
        Me.btnClientes.Size = New System.Drawing.Size(67, 60)
        Me.btnClientes.TabIndex = 265
        Me.btnClientes.Tag = ""
        Me.btnClientes.UseVisualStyleBackColor = True
        '
        'btnProveedores
        '
        Me.btnProveedores.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProveedores.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnProveedores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProveedores.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnProveedores.Image = CType(resources.GetObject("btnProveedores.Image"), System.Drawing.Image)
        Me.btnProveedores.Location = New System.Drawing.Point(45, 48)
        Me.btnProveedores.Name = "btnProveedores"
        Me.btnProveedores.Size = New System.Drawing.Size(67, 60)
        Me.btnProveedores.TabIndex = 264
        Me.btnProveedores.Tag = ""
        Me.btnProveedores.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(3, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(669, 29)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Menú de Opciones Gestional Solver"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lbl_Telefonos)
        Me.Panel2.Location = New System.Drawing.Point(0, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(305, 511)
        Me.Panel2.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(105, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(88, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(100, 20)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(214, 29)
        Me.lblTitulo.TabIndex = 7
        Me.lblTitulo.Text = "Gestional Solver"
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frHijo.Controls.Add(Me.fr_menu)
        Me.frHijo.Controls.Add(Me.cmd_Salir)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH3)
        Me.frHijo.Controls.Add(Me.fr_SeparacionV)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.cmdAsistenteIA)
        Me.frHijo.Location = New System.Drawing.Point(0, 68)
        Me.frHijo.Name = "frHijo"
        Me.frHijo.Size = New System.Drawing.Size(1017, 673)
        Me.frHijo.TabIndex = 5
        '
        'cmdAsistenteIA
        '
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAsistenteIA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAsistenteIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAsistenteIA.Image = CType(resources.GetObject("cmdAsistenteIA.Image"), System.Drawing.Image)
        Me.cmdAsistenteIA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAsistenteIA.Location = New System.Drawing.Point(860, 519)
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.Size = New System.Drawing.Size(118, 60)
        Me.cmdAsistenteIA.TabIndex = 829
        Me.cmdAsistenteIA.Text = "Asistente IA"
        Me.cmdAsistenteIA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        Me.cmdAsistenteIA.Visible = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.White
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(351, 519)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(627, 60)
        Me.cmd_Salir.TabIndex = 11
        Me.cmd_Salir.Text = "Cerrar Gestional Solver"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH3
        '
        Me.fr_SeparacionH3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH3.Location = New System.Drawing.Point(0, 512)
        Me.fr_SeparacionH3.Name = "fr_SeparacionH3"
        Me.fr_SeparacionH3.Size = New System.Drawing.Size(306, 1)
        Me.fr_SeparacionH3.TabIndex = 9
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionV.Location = New System.Drawing.Point(305, -1)
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        Me.fr_SeparacionV.Size = New System.Drawing.Size(1, 513)
        Me.fr_SeparacionV.TabIndex = 8
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(305, 0)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(711, 1)
        Me.fr_SeparacionH1.TabIndex = 1
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Location = New System.Drawing.Point(0, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1016, 741)
        Me.fr_cabecera.TabIndex = 1
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(7, 3)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(87, 61)
        Me.ImagenTitulo.TabIndex = 13
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(986, 3)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(23, 18)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 10
        Me.Bandera.TabStop = False
        '
        'frmPrincipalSolver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipalSolver"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Gestional Solver"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.fr_menu.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Telefonos As System.Windows.Forms.Label
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents fr_menu As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH3 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents lblPrecios As System.Windows.Forms.Button
    Friend WithEvents lblZonas As System.Windows.Forms.Button
    Friend WithEvents lblProductosElaborados As System.Windows.Forms.Button
    Friend WithEvents lblSubFamilias As System.Windows.Forms.Button
    Friend WithEvents lblFamilias As System.Windows.Forms.Button
    Friend WithEvents lblPromocionFast As System.Windows.Forms.Button
    Friend WithEvents lblFPago As System.Windows.Forms.Button
    Friend WithEvents lblEmpleados As System.Windows.Forms.Button
    Friend WithEvents lblClientes As System.Windows.Forms.Button
    Friend WithEvents lblProductos As System.Windows.Forms.Button
    Friend WithEvents lblProveedores As System.Windows.Forms.Button
    Friend WithEvents btnPromocionFast As System.Windows.Forms.Button
    Friend WithEvents btnZonas As System.Windows.Forms.Button
    Friend WithEvents btnPrecios As System.Windows.Forms.Button
    Friend WithEvents btnSubFamilias As System.Windows.Forms.Button
    Friend WithEvents btnFPago As System.Windows.Forms.Button
    Friend WithEvents btnProductosElaborados As System.Windows.Forms.Button
    Friend WithEvents btnProductos As System.Windows.Forms.Button
    Friend WithEvents btnFamilias As System.Windows.Forms.Button
    Friend WithEvents btnEmpleados As System.Windows.Forms.Button
    Friend WithEvents btnClientes As System.Windows.Forms.Button
    Friend WithEvents btnProveedores As System.Windows.Forms.Button
    Friend WithEvents lblSalones As System.Windows.Forms.Button
    Friend WithEvents btnSalones As System.Windows.Forms.Button
    Friend WithEvents cmdAsistenteIA As System.Windows.Forms.Button
End Class
