<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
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
        Me.PanelMelsaRex = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNomComercialGS = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnPromocionFast = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelTPV = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.PanelSuperior = New System.Windows.Forms.Panel()
        Me.Lb_registrado = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lb_tituloprograma = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.cmd_salir = New System.Windows.Forms.Button()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        Me.PanelMelsaRex.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelTPV.SuspendLayout()
        Me.PanelSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.LineaHorizontal1)
        Me.PanelFondo.Controls.Add(Me.lblSalones)
        Me.PanelFondo.Controls.Add(Me.btnSalones)
        Me.PanelFondo.Controls.Add(Me.lblPrecios)
        Me.PanelFondo.Controls.Add(Me.lblZonas)
        Me.PanelFondo.Controls.Add(Me.lblProductosElaborados)
        Me.PanelFondo.Controls.Add(Me.lblSubFamilias)
        Me.PanelFondo.Controls.Add(Me.lblFamilias)
        Me.PanelFondo.Controls.Add(Me.lblPromocionFast)
        Me.PanelFondo.Controls.Add(Me.lblFPago)
        Me.PanelFondo.Controls.Add(Me.lblEmpleados)
        Me.PanelFondo.Controls.Add(Me.lblClientes)
        Me.PanelFondo.Controls.Add(Me.lblProductos)
        Me.PanelFondo.Controls.Add(Me.lblProveedores)
        Me.PanelFondo.Controls.Add(Me.PanelMelsaRex)
        Me.PanelFondo.Controls.Add(Me.btnPromocionFast)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Controls.Add(Me.PanelTPV)
        Me.PanelFondo.Controls.Add(Me.btnZonas)
        Me.PanelFondo.Controls.Add(Me.btnPrecios)
        Me.PanelFondo.Controls.Add(Me.btnSubFamilias)
        Me.PanelFondo.Controls.Add(Me.btnFPago)
        Me.PanelFondo.Controls.Add(Me.btnProductosElaborados)
        Me.PanelFondo.Controls.Add(Me.btnProductos)
        Me.PanelFondo.Controls.Add(Me.btnFamilias)
        Me.PanelFondo.Controls.Add(Me.btnEmpleados)
        Me.PanelFondo.Controls.Add(Me.btnClientes)
        Me.PanelFondo.Controls.Add(Me.btnProveedores)
        Me.PanelFondo.Controls.Add(Me.PanelSuperior)
        Me.PanelFondo.Controls.Add(Me.cmd_salir)
        Me.PanelFondo.Controls.Add(Me.cmdAsistenteIA)
        Me.PanelFondo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelFondo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 0
        '
        'cmdAsistenteIA
        '
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAsistenteIA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAsistenteIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAsistenteIA.Image = CType(resources.GetObject("cmdAsistenteIA.Image"), System.Drawing.Image)
        Me.cmdAsistenteIA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAsistenteIA.Location = New System.Drawing.Point(849, 568)
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.Size = New System.Drawing.Size(118, 72)
        Me.cmdAsistenteIA.TabIndex = 829
        Me.cmdAsistenteIA.Text = "Asistente IA"
        Me.cmdAsistenteIA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        Me.cmdAsistenteIA.Visible = False
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 70)
        Me.LineaHorizontal1.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 324
        '
        'lblSalones
        '
        Me.lblSalones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSalones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSalones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSalones.Location = New System.Drawing.Point(742, 429)
        Me.lblSalones.Name = "lblSalones"
        Me.lblSalones.Size = New System.Drawing.Size(225, 60)
        Me.lblSalones.TabIndex = 323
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
        Me.btnSalones.Location = New System.Drawing.Point(676, 429)
        Me.btnSalones.Name = "btnSalones"
        Me.btnSalones.Size = New System.Drawing.Size(67, 60)
        Me.btnSalones.TabIndex = 322
        Me.btnSalones.UseVisualStyleBackColor = True
        '
        'lblPrecios
        '
        Me.lblPrecios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPrecios.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrecios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrecios.Location = New System.Drawing.Point(742, 311)
        Me.lblPrecios.Name = "lblPrecios"
        Me.lblPrecios.Size = New System.Drawing.Size(225, 60)
        Me.lblPrecios.TabIndex = 263
        Me.lblPrecios.Text = "Precios"
        Me.lblPrecios.UseVisualStyleBackColor = True
        '
        'lblZonas
        '
        Me.lblZonas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblZonas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblZonas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZonas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblZonas.Location = New System.Drawing.Point(113, 428)
        Me.lblZonas.Name = "lblZonas"
        Me.lblZonas.Size = New System.Drawing.Size(225, 60)
        Me.lblZonas.TabIndex = 262
        Me.lblZonas.Text = "Zonas"
        Me.lblZonas.UseVisualStyleBackColor = True
        '
        'lblProductosElaborados
        '
        Me.lblProductosElaborados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProductosElaborados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProductosElaborados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductosElaborados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProductosElaborados.Location = New System.Drawing.Point(113, 252)
        Me.lblProductosElaborados.Name = "lblProductosElaborados"
        Me.lblProductosElaborados.Size = New System.Drawing.Size(225, 60)
        Me.lblProductosElaborados.TabIndex = 261
        Me.lblProductosElaborados.Text = "Productos Elaborados"
        Me.lblProductosElaborados.UseVisualStyleBackColor = True
        '
        'lblSubFamilias
        '
        Me.lblSubFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSubFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSubFamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubFamilias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSubFamilias.Location = New System.Drawing.Point(113, 369)
        Me.lblSubFamilias.Name = "lblSubFamilias"
        Me.lblSubFamilias.Size = New System.Drawing.Size(225, 60)
        Me.lblSubFamilias.TabIndex = 260
        Me.lblSubFamilias.Text = "SubFamilias"
        Me.lblSubFamilias.UseVisualStyleBackColor = True
        '
        'lblFamilias
        '
        Me.lblFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFamilias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFamilias.Location = New System.Drawing.Point(113, 310)
        Me.lblFamilias.Name = "lblFamilias"
        Me.lblFamilias.Size = New System.Drawing.Size(225, 60)
        Me.lblFamilias.TabIndex = 259
        Me.lblFamilias.Text = "Familias"
        Me.lblFamilias.UseVisualStyleBackColor = True
        '
        'lblPromocionFast
        '
        Me.lblPromocionFast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPromocionFast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPromocionFast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromocionFast.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPromocionFast.Location = New System.Drawing.Point(742, 370)
        Me.lblPromocionFast.Name = "lblPromocionFast"
        Me.lblPromocionFast.Size = New System.Drawing.Size(225, 60)
        Me.lblPromocionFast.TabIndex = 258
        Me.lblPromocionFast.Text = "Promociones FAST"
        Me.lblPromocionFast.UseVisualStyleBackColor = True
        Me.lblPromocionFast.Visible = False
        '
        'lblFPago
        '
        Me.lblFPago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFPago.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFPago.Location = New System.Drawing.Point(742, 252)
        Me.lblFPago.Name = "lblFPago"
        Me.lblFPago.Size = New System.Drawing.Size(225, 60)
        Me.lblFPago.TabIndex = 257
        Me.lblFPago.Text = "Forma Pago"
        Me.lblFPago.UseVisualStyleBackColor = True
        '
        'lblEmpleados
        '
        Me.lblEmpleados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEmpleados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmpleados.Location = New System.Drawing.Point(742, 193)
        Me.lblEmpleados.Name = "lblEmpleados"
        Me.lblEmpleados.Size = New System.Drawing.Size(225, 60)
        Me.lblEmpleados.TabIndex = 256
        Me.lblEmpleados.Text = "Empleados"
        Me.lblEmpleados.UseVisualStyleBackColor = True
        '
        'lblClientes
        '
        Me.lblClientes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblClientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClientes.Location = New System.Drawing.Point(742, 134)
        Me.lblClientes.Name = "lblClientes"
        Me.lblClientes.Size = New System.Drawing.Size(225, 60)
        Me.lblClientes.TabIndex = 255
        Me.lblClientes.Text = "Clientes"
        Me.lblClientes.UseVisualStyleBackColor = True
        '
        'lblProductos
        '
        Me.lblProductos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProductos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProductos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProductos.Location = New System.Drawing.Point(113, 193)
        Me.lblProductos.Name = "lblProductos"
        Me.lblProductos.Size = New System.Drawing.Size(225, 60)
        Me.lblProductos.TabIndex = 254
        Me.lblProductos.Text = "Productos"
        Me.lblProductos.UseVisualStyleBackColor = True
        '
        'lblProveedores
        '
        Me.lblProveedores.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProveedores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProveedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProveedores.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProveedores.Location = New System.Drawing.Point(113, 134)
        Me.lblProveedores.Name = "lblProveedores"
        Me.lblProveedores.Size = New System.Drawing.Size(225, 60)
        Me.lblProveedores.TabIndex = 253
        Me.lblProveedores.Text = "Proveedores"
        Me.lblProveedores.UseVisualStyleBackColor = True
        '
        'PanelMelsaRex
        '
        Me.PanelMelsaRex.BackColor = System.Drawing.Color.Transparent
        Me.PanelMelsaRex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMelsaRex.Controls.Add(Me.Label15)
        Me.PanelMelsaRex.Controls.Add(Me.lblNomComercialGS)
        Me.PanelMelsaRex.Controls.Add(Me.Label17)
        Me.PanelMelsaRex.Controls.Add(Me.Label18)
        Me.PanelMelsaRex.Controls.Add(Me.Label19)
        Me.PanelMelsaRex.Location = New System.Drawing.Point(364, 351)
        Me.PanelMelsaRex.Name = "PanelMelsaRex"
        Me.PanelMelsaRex.Size = New System.Drawing.Size(306, 241)
        Me.PanelMelsaRex.TabIndex = 250
        Me.PanelMelsaRex.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(96, 196)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 16)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "www.melsarex.es"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomComercialGS
        '
        Me.lblNomComercialGS.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialGS.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialGS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialGS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomComercialGS.Location = New System.Drawing.Point(12, 90)
        Me.lblNomComercialGS.Name = "lblNomComercialGS"
        Me.lblNomComercialGS.Size = New System.Drawing.Size(283, 58)
        Me.lblNomComercialGS.TabIndex = 26
        Me.lblNomComercialGS.Text = "TPV"
        Me.lblNomComercialGS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(59, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(189, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Windows 10/11 32/64 BITS"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(77, 179)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(152, 16)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Diseñado por J.C."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(3, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 69)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "Melsarex"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPromocionFast
        '
        Me.btnPromocionFast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPromocionFast.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPromocionFast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPromocionFast.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPromocionFast.Image = CType(resources.GetObject("btnPromocionFast.Image"), System.Drawing.Image)
        Me.btnPromocionFast.Location = New System.Drawing.Point(676, 370)
        Me.btnPromocionFast.Name = "btnPromocionFast"
        Me.btnPromocionFast.Size = New System.Drawing.Size(67, 60)
        Me.btnPromocionFast.TabIndex = 243
        Me.btnPromocionFast.UseVisualStyleBackColor = True
        Me.btnPromocionFast.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(3, 641)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1039, 87)
        Me.Panel1.TabIndex = 242
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(832, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Registrado A NOMBRE DE:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelTPV
        '
        Me.PanelTPV.BackColor = System.Drawing.Color.Transparent
        Me.PanelTPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTPV.Controls.Add(Me.Label3)
        Me.PanelTPV.Controls.Add(Me.Label1)
        Me.PanelTPV.Controls.Add(Me.Label6)
        Me.PanelTPV.Controls.Add(Me.Label5)
        Me.PanelTPV.Controls.Add(Me.Label4)
        Me.PanelTPV.Location = New System.Drawing.Point(353, 161)
        Me.PanelTPV.Name = "PanelTPV"
        Me.PanelTPV.Size = New System.Drawing.Size(306, 241)
        Me.PanelTPV.TabIndex = 241
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(96, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "www.melsarex.es"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 58)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "TPV"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(59, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Windows 10/11 32/64 BITS"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(77, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Diseñado por J.C."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 80.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, -19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 130)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "G"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnZonas
        '
        Me.btnZonas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZonas.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnZonas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZonas.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnZonas.Image = CType(resources.GetObject("btnZonas.Image"), System.Drawing.Image)
        Me.btnZonas.Location = New System.Drawing.Point(47, 428)
        Me.btnZonas.Name = "btnZonas"
        Me.btnZonas.Size = New System.Drawing.Size(67, 60)
        Me.btnZonas.TabIndex = 46
        Me.btnZonas.UseVisualStyleBackColor = True
        '
        'btnPrecios
        '
        Me.btnPrecios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrecios.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrecios.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPrecios.Image = CType(resources.GetObject("btnPrecios.Image"), System.Drawing.Image)
        Me.btnPrecios.Location = New System.Drawing.Point(676, 311)
        Me.btnPrecios.Name = "btnPrecios"
        Me.btnPrecios.Size = New System.Drawing.Size(67, 60)
        Me.btnPrecios.TabIndex = 44
        Me.btnPrecios.UseVisualStyleBackColor = True
        '
        'btnSubFamilias
        '
        Me.btnSubFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubFamilias.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSubFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubFamilias.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSubFamilias.Image = CType(resources.GetObject("btnSubFamilias.Image"), System.Drawing.Image)
        Me.btnSubFamilias.Location = New System.Drawing.Point(47, 369)
        Me.btnSubFamilias.Name = "btnSubFamilias"
        Me.btnSubFamilias.Size = New System.Drawing.Size(67, 60)
        Me.btnSubFamilias.TabIndex = 42
        Me.btnSubFamilias.UseVisualStyleBackColor = True
        '
        'btnFPago
        '
        Me.btnFPago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFPago.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFPago.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnFPago.Image = CType(resources.GetObject("btnFPago.Image"), System.Drawing.Image)
        Me.btnFPago.Location = New System.Drawing.Point(676, 252)
        Me.btnFPago.Name = "btnFPago"
        Me.btnFPago.Size = New System.Drawing.Size(67, 60)
        Me.btnFPago.TabIndex = 40
        Me.btnFPago.UseVisualStyleBackColor = True
        '
        'btnProductosElaborados
        '
        Me.btnProductosElaborados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProductosElaborados.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnProductosElaborados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProductosElaborados.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnProductosElaborados.Image = CType(resources.GetObject("btnProductosElaborados.Image"), System.Drawing.Image)
        Me.btnProductosElaborados.Location = New System.Drawing.Point(47, 252)
        Me.btnProductosElaborados.Name = "btnProductosElaborados"
        Me.btnProductosElaborados.Size = New System.Drawing.Size(67, 60)
        Me.btnProductosElaborados.TabIndex = 36
        Me.btnProductosElaborados.UseVisualStyleBackColor = True
        '
        'btnProductos
        '
        Me.btnProductos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProductos.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnProductos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProductos.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnProductos.Image = CType(resources.GetObject("btnProductos.Image"), System.Drawing.Image)
        Me.btnProductos.Location = New System.Drawing.Point(47, 193)
        Me.btnProductos.Name = "btnProductos"
        Me.btnProductos.Size = New System.Drawing.Size(67, 60)
        Me.btnProductos.TabIndex = 34
        Me.btnProductos.UseVisualStyleBackColor = True
        '
        'btnFamilias
        '
        Me.btnFamilias.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFamilias.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFamilias.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnFamilias.Image = CType(resources.GetObject("btnFamilias.Image"), System.Drawing.Image)
        Me.btnFamilias.Location = New System.Drawing.Point(47, 310)
        Me.btnFamilias.Name = "btnFamilias"
        Me.btnFamilias.Size = New System.Drawing.Size(67, 60)
        Me.btnFamilias.TabIndex = 32
        Me.btnFamilias.UseVisualStyleBackColor = True
        '
        'btnEmpleados
        '
        Me.btnEmpleados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmpleados.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmpleados.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEmpleados.Image = CType(resources.GetObject("btnEmpleados.Image"), System.Drawing.Image)
        Me.btnEmpleados.Location = New System.Drawing.Point(676, 193)
        Me.btnEmpleados.Name = "btnEmpleados"
        Me.btnEmpleados.Size = New System.Drawing.Size(67, 60)
        Me.btnEmpleados.TabIndex = 28
        Me.btnEmpleados.UseVisualStyleBackColor = True
        '
        'btnClientes
        '
        Me.btnClientes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClientes.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClientes.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnClientes.Image = CType(resources.GetObject("btnClientes.Image"), System.Drawing.Image)
        Me.btnClientes.Location = New System.Drawing.Point(676, 134)
        Me.btnClientes.Name = "btnClientes"
        Me.btnClientes.Size = New System.Drawing.Size(67, 60)
        Me.btnClientes.TabIndex = 27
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
        Me.btnProveedores.Location = New System.Drawing.Point(47, 134)
        Me.btnProveedores.Name = "btnProveedores"
        Me.btnProveedores.Size = New System.Drawing.Size(67, 60)
        Me.btnProveedores.TabIndex = 26
        Me.btnProveedores.Tag = ""
        Me.btnProveedores.UseVisualStyleBackColor = True
        '
        'PanelSuperior
        '
        Me.PanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.PanelSuperior.Controls.Add(Me.Lb_registrado)
        Me.PanelSuperior.Controls.Add(Me.PictureBox2)
        Me.PanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.PanelSuperior.Controls.Add(Me.Bandera)
        Me.PanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.PanelSuperior.Name = "PanelSuperior"
        Me.PanelSuperior.Size = New System.Drawing.Size(1024, 70)
        Me.PanelSuperior.TabIndex = 0
        '
        'Lb_registrado
        '
        Me.Lb_registrado.AutoSize = True
        Me.Lb_registrado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_registrado.Location = New System.Drawing.Point(832, 161)
        Me.Lb_registrado.Name = "Lb_registrado"
        Me.Lb_registrado.Size = New System.Drawing.Size(163, 13)
        Me.Lb_registrado.TabIndex = 25
        Me.Lb_registrado.Text = "Registrado A NOMBRE DE:"
        Me.Lb_registrado.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = ""
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.BackColor = System.Drawing.Color.Transparent
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tituloprograma.ForeColor = System.Drawing.Color.White
        Me.lb_tituloprograma.Location = New System.Drawing.Point(52, 25)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(188, 29)
        Me.lb_tituloprograma.TabIndex = 22
        Me.lb_tituloprograma.Tag = ""
        Me.lb_tituloprograma.Text = "MelsaRex TPV"
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(982, 3)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(23, 18)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 20
        Me.Bandera.TabStop = False
        '
        'cmd_salir
        '
        Me.cmd_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_salir.ForeColor = System.Drawing.Color.Black
        Me.cmd_salir.Image = CType(resources.GetObject("cmd_salir.Image"), System.Drawing.Image)
        Me.cmd_salir.Location = New System.Drawing.Point(47, 568)
        Me.cmd_salir.Margin = New System.Windows.Forms.Padding(0)
        Me.cmd_salir.Name = "cmd_salir"
        Me.cmd_salir.Size = New System.Drawing.Size(920, 72)
        Me.cmd_salir.TabIndex = 236
        Me.cmd_salir.Tag = ""
        Me.cmd_salir.Text = "Salir"
        Me.cmd_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_salir.UseVisualStyleBackColor = True
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MelsaRex TPV"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelMelsaRex.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTPV.ResumeLayout(False)
        Me.PanelSuperior.ResumeLayout(False)
        Me.PanelSuperior.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents PanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lb_tituloprograma As System.Windows.Forms.Label
    Friend WithEvents btnEmpleados As System.Windows.Forms.Button
    Friend WithEvents btnClientes As System.Windows.Forms.Button
    Friend WithEvents btnProveedores As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnFamilias As System.Windows.Forms.Button
    Friend WithEvents btnProductosElaborados As System.Windows.Forms.Button
    Friend WithEvents btnProductos As System.Windows.Forms.Button
    Friend WithEvents Lb_registrado As System.Windows.Forms.Label
    Friend WithEvents btnSubFamilias As System.Windows.Forms.Button
    Friend WithEvents btnFPago As System.Windows.Forms.Button
    Friend WithEvents btnPrecios As System.Windows.Forms.Button
    Friend WithEvents btnZonas As System.Windows.Forms.Button
    Friend WithEvents cmd_salir As System.Windows.Forms.Button
    Friend WithEvents PanelTPV As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPromocionFast As System.Windows.Forms.Button
    Friend WithEvents PanelMelsaRex As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblNomComercialGS As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblProveedores As System.Windows.Forms.Button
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
    Friend WithEvents lblSalones As System.Windows.Forms.Button
    Friend WithEvents btnSalones As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents cmdAsistenteIA As Button
End Class
