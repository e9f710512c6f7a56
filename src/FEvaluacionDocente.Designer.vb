<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEvaluacionDocente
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
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.tab_grupos = New System.Windows.Forms.TabPage()
        Me.dgvGrupos = New System.Windows.Forms.DataGridView()
        Me.ClaveMateria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaveGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaveEscuela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CicloEscolar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.period = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbGrupos = New System.Windows.Forms.Label()
        Me.btnExGrupos = New System.Windows.Forms.Button()
        Me.tab_inscritos = New System.Windows.Forms.TabPage()
        Me.lbInscripcion = New System.Windows.Forms.Label()
        Me.dgvInscripcion = New System.Windows.Forms.DataGridView()
        Me.btnExInscrpcion = New System.Windows.Forms.Button()
        Me.tab_materia = New System.Windows.Forms.TabPage()
        Me.lbMaterias = New System.Windows.Forms.Label()
        Me.dgvMaterias = New System.Windows.Forms.DataGridView()
        Me.btnExMaterias = New System.Windows.Forms.Button()
        Me.tab_maestros = New System.Windows.Forms.TabPage()
        Me.lbMaestros = New System.Windows.Forms.Label()
        Me.btnExMaestros = New System.Windows.Forms.Button()
        Me.dgvMaestros = New System.Windows.Forms.DataGridView()
        Me.tab_maestrosxgrupo = New System.Windows.Forms.TabPage()
        Me.lbMatXGpo = New System.Windows.Forms.Label()
        Me.bExMatxGpo = New System.Windows.Forms.Button()
        Me.dgvMatXGpo = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbEspera = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.b_iniciar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbCicloPeriodo = New System.Windows.Forms.Label()
        Me.TabControl.SuspendLayout()
        Me.tab_grupos.SuspendLayout()
        CType(Me.dgvGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_inscritos.SuspendLayout()
        CType(Me.dgvInscripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_materia.SuspendLayout()
        CType(Me.dgvMaterias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_maestros.SuspendLayout()
        CType(Me.dgvMaestros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_maestrosxgrupo.SuspendLayout()
        CType(Me.dgvMatXGpo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tab_grupos)
        Me.TabControl.Controls.Add(Me.tab_inscritos)
        Me.TabControl.Controls.Add(Me.tab_materia)
        Me.TabControl.Controls.Add(Me.tab_maestros)
        Me.TabControl.Controls.Add(Me.tab_maestrosxgrupo)
        Me.TabControl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(27, 84)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(739, 512)
        Me.TabControl.TabIndex = 1
        '
        'tab_grupos
        '
        Me.tab_grupos.Controls.Add(Me.dgvGrupos)
        Me.tab_grupos.Controls.Add(Me.lbGrupos)
        Me.tab_grupos.Controls.Add(Me.btnExGrupos)
        Me.tab_grupos.ForeColor = System.Drawing.Color.Black
        Me.tab_grupos.Location = New System.Drawing.Point(4, 24)
        Me.tab_grupos.Name = "tab_grupos"
        Me.tab_grupos.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_grupos.Size = New System.Drawing.Size(731, 484)
        Me.tab_grupos.TabIndex = 0
        Me.tab_grupos.Text = "Grupos"
        Me.tab_grupos.UseVisualStyleBackColor = True
        '
        'dgvGrupos
        '
        Me.dgvGrupos.AllowUserToAddRows = False
        Me.dgvGrupos.AllowUserToDeleteRows = False
        Me.dgvGrupos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvGrupos.BackgroundColor = System.Drawing.Color.White
        Me.dgvGrupos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvGrupos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGrupos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClaveMateria, Me.ClaveGrupo, Me.HORARIO, Me.ClaveEscuela, Me.CicloEscolar, Me.period})
        Me.dgvGrupos.Location = New System.Drawing.Point(3, 8)
        Me.dgvGrupos.Name = "dgv_grupos"
        Me.dgvGrupos.ReadOnly = True
        Me.dgvGrupos.Size = New System.Drawing.Size(725, 428)
        Me.dgvGrupos.TabIndex = 0
        Me.dgvGrupos.Visible = False
        '
        'ClaveMateria
        '
        Me.ClaveMateria.HeaderText = "ClaveMateria"
        Me.ClaveMateria.Name = "ClaveMateria"
        Me.ClaveMateria.ReadOnly = True
        '
        'ClaveGrupo
        '
        Me.ClaveGrupo.HeaderText = "ClaveGrupo"
        Me.ClaveGrupo.Name = "ClaveGrupo"
        Me.ClaveGrupo.ReadOnly = True
        '
        'HORARIO
        '
        Me.HORARIO.HeaderText = "HORARIO (texto libre)"
        Me.HORARIO.Name = "HORARIO"
        Me.HORARIO.ReadOnly = True
        '
        'ClaveEscuela
        '
        Me.ClaveEscuela.HeaderText = "ClaveEscuela"
        Me.ClaveEscuela.Name = "ClaveEscuela"
        Me.ClaveEscuela.ReadOnly = True
        '
        'CicloEscolar
        '
        Me.CicloEscolar.HeaderText = "CicloEscolar"
        Me.CicloEscolar.Name = "CicloEscolar"
        Me.CicloEscolar.ReadOnly = True
        '
        'period
        '
        Me.period.HeaderText = "Periodo"
        Me.period.Name = "period"
        Me.period.ReadOnly = True
        '
        'lbGrupos
        '
        Me.lbGrupos.AutoSize = True
        Me.lbGrupos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGrupos.ForeColor = System.Drawing.Color.Blue
        Me.lbGrupos.Location = New System.Drawing.Point(7, 455)
        Me.lbGrupos.Name = "lab_grupos"
        Me.lbGrupos.Size = New System.Drawing.Size(14, 15)
        Me.lbGrupos.TabIndex = 0
        Me.lbGrupos.Text = "0"
        '
        'btnExGrupos
        '
        Me.btnExGrupos.BackgroundImage = My.Resources.Resources.icono_excel
        Me.btnExGrupos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExGrupos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExGrupos.Location = New System.Drawing.Point(666, 442)
        Me.btnExGrupos.Name = "b_exportar_grupos"
        Me.btnExGrupos.Size = New System.Drawing.Size(41, 36)
        Me.btnExGrupos.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnExGrupos, "Exportar Grupos")
        Me.btnExGrupos.UseVisualStyleBackColor = True
        Me.btnExGrupos.Visible = False
        '
        'tab_inscritos
        '
        Me.tab_inscritos.Controls.Add(Me.lbInscripcion)
        Me.tab_inscritos.Controls.Add(Me.dgvInscripcion)
        Me.tab_inscritos.Controls.Add(Me.btnExInscrpcion)
        Me.tab_inscritos.ForeColor = System.Drawing.Color.Black
        Me.tab_inscritos.Location = New System.Drawing.Point(4, 24)
        Me.tab_inscritos.Name = "tab_inscritos"
        Me.tab_inscritos.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_inscritos.Size = New System.Drawing.Size(731, 484)
        Me.tab_inscritos.TabIndex = 1
        Me.tab_inscritos.Text = "Inscripción"
        Me.tab_inscritos.UseVisualStyleBackColor = True
        '
        'lbInscripcion
        '
        Me.lbInscripcion.AutoSize = True
        Me.lbInscripcion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInscripcion.ForeColor = System.Drawing.Color.Blue
        Me.lbInscripcion.Location = New System.Drawing.Point(7, 455)
        Me.lbInscripcion.Name = "lab_inscripcion"
        Me.lbInscripcion.Size = New System.Drawing.Size(14, 15)
        Me.lbInscripcion.TabIndex = 2
        Me.lbInscripcion.Text = "0"
        '
        'dgvInscripcion
        '
        Me.dgvInscripcion.AllowUserToAddRows = False
        Me.dgvInscripcion.AllowUserToDeleteRows = False
        Me.dgvInscripcion.AllowUserToResizeColumns = False
        Me.dgvInscripcion.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvInscripcion.BackgroundColor = System.Drawing.Color.White
        Me.dgvInscripcion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvInscripcion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInscripcion.Location = New System.Drawing.Point(3, 8)
        Me.dgvInscripcion.Name = "dgv_inscripcion"
        Me.dgvInscripcion.ReadOnly = True
        Me.dgvInscripcion.Size = New System.Drawing.Size(725, 428)
        Me.dgvInscripcion.TabIndex = 0
        Me.dgvInscripcion.Visible = False
        '
        'btnExInscrpcion
        '
        Me.btnExInscrpcion.BackgroundImage = My.Resources.Resources.icono_excel
        Me.btnExInscrpcion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExInscrpcion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExInscrpcion.Location = New System.Drawing.Point(666, 442)
        Me.btnExInscrpcion.Name = "b_exportar_inscripcion"
        Me.btnExInscrpcion.Size = New System.Drawing.Size(41, 36)
        Me.btnExInscrpcion.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnExInscrpcion, "Exportar Inscripción")
        Me.btnExInscrpcion.UseVisualStyleBackColor = True
        Me.btnExInscrpcion.Visible = False
        '
        'tab_materia
        '
        Me.tab_materia.Controls.Add(Me.lbMaterias)
        Me.tab_materia.Controls.Add(Me.dgvMaterias)
        Me.tab_materia.Controls.Add(Me.btnExMaterias)
        Me.tab_materia.ForeColor = System.Drawing.Color.Black
        Me.tab_materia.Location = New System.Drawing.Point(4, 24)
        Me.tab_materia.Name = "tab_materia"
        Me.tab_materia.Size = New System.Drawing.Size(731, 484)
        Me.tab_materia.TabIndex = 2
        Me.tab_materia.Text = "Materias"
        Me.tab_materia.UseVisualStyleBackColor = True
        '
        'lbMaterias
        '
        Me.lbMaterias.AutoSize = True
        Me.lbMaterias.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaterias.ForeColor = System.Drawing.Color.Blue
        Me.lbMaterias.Location = New System.Drawing.Point(7, 455)
        Me.lbMaterias.Name = "lab_materias"
        Me.lbMaterias.Size = New System.Drawing.Size(14, 15)
        Me.lbMaterias.TabIndex = 3
        Me.lbMaterias.Text = "0"
        '
        'dgvMaterias
        '
        Me.dgvMaterias.AllowUserToAddRows = False
        Me.dgvMaterias.AllowUserToDeleteRows = False
        Me.dgvMaterias.AllowUserToResizeColumns = False
        Me.dgvMaterias.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMaterias.BackgroundColor = System.Drawing.Color.White
        Me.dgvMaterias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMaterias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMaterias.Location = New System.Drawing.Point(3, 8)
        Me.dgvMaterias.Name = "dgv_materias"
        Me.dgvMaterias.ReadOnly = True
        Me.dgvMaterias.Size = New System.Drawing.Size(725, 428)
        Me.dgvMaterias.TabIndex = 0
        Me.dgvMaterias.Visible = False
        '
        'btnExMaterias
        '
        Me.btnExMaterias.BackgroundImage = My.Resources.Resources.icono_excel
        Me.btnExMaterias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExMaterias.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExMaterias.Location = New System.Drawing.Point(666, 442)
        Me.btnExMaterias.Name = "b_exportar_materias"
        Me.btnExMaterias.Size = New System.Drawing.Size(41, 36)
        Me.btnExMaterias.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnExMaterias, "Exportar Materias")
        Me.btnExMaterias.UseVisualStyleBackColor = True
        Me.btnExMaterias.Visible = False
        '
        'tab_maestros
        '
        Me.tab_maestros.Controls.Add(Me.lbMaestros)
        Me.tab_maestros.Controls.Add(Me.btnExMaestros)
        Me.tab_maestros.Controls.Add(Me.dgvMaestros)
        Me.tab_maestros.Location = New System.Drawing.Point(4, 24)
        Me.tab_maestros.Name = "tab_maestros"
        Me.tab_maestros.Size = New System.Drawing.Size(731, 484)
        Me.tab_maestros.TabIndex = 3
        Me.tab_maestros.Text = "Maestros"
        Me.tab_maestros.UseVisualStyleBackColor = True
        '
        'lbMaestros
        '
        Me.lbMaestros.AutoSize = True
        Me.lbMaestros.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaestros.ForeColor = System.Drawing.Color.Blue
        Me.lbMaestros.Location = New System.Drawing.Point(7, 455)
        Me.lbMaestros.Name = "lab_maestros"
        Me.lbMaestros.Size = New System.Drawing.Size(14, 15)
        Me.lbMaestros.TabIndex = 5
        Me.lbMaestros.Text = "0"
        '
        'btnExMaestros
        '
        Me.btnExMaestros.BackgroundImage = My.Resources.Resources.icono_excel
        Me.btnExMaestros.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExMaestros.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExMaestros.Location = New System.Drawing.Point(666, 442)
        Me.btnExMaestros.Name = "b_exportar_maestros"
        Me.btnExMaestros.Size = New System.Drawing.Size(41, 36)
        Me.btnExMaestros.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnExMaestros, "Exportar Materias")
        Me.btnExMaestros.UseVisualStyleBackColor = True
        Me.btnExMaestros.Visible = False
        '
        'dgvMaestros
        '
        Me.dgvMaestros.AllowUserToAddRows = False
        Me.dgvMaestros.AllowUserToDeleteRows = False
        Me.dgvMaestros.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvMaestros.BackgroundColor = System.Drawing.Color.White
        Me.dgvMaestros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMaestros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMaestros.Location = New System.Drawing.Point(3, 8)
        Me.dgvMaestros.Name = "dgv_maestros"
        Me.dgvMaestros.ReadOnly = True
        Me.dgvMaestros.Size = New System.Drawing.Size(725, 428)
        Me.dgvMaestros.TabIndex = 0
        Me.dgvMaestros.Visible = False
        '
        'tab_maestrosxgrupo
        '
        Me.tab_maestrosxgrupo.Controls.Add(Me.lbMatXGpo)
        Me.tab_maestrosxgrupo.Controls.Add(Me.bExMatxGpo)
        Me.tab_maestrosxgrupo.Controls.Add(Me.dgvMatXGpo)
        Me.tab_maestrosxgrupo.Location = New System.Drawing.Point(4, 24)
        Me.tab_maestrosxgrupo.Name = "tab_maestrosxgrupo"
        Me.tab_maestrosxgrupo.Size = New System.Drawing.Size(731, 484)
        Me.tab_maestrosxgrupo.TabIndex = 4
        Me.tab_maestrosxgrupo.Text = "MaestrosxGrupo"
        Me.tab_maestrosxgrupo.UseVisualStyleBackColor = True
        '
        'lbMatXGpo
        '
        Me.lbMatXGpo.AutoSize = True
        Me.lbMatXGpo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMatXGpo.ForeColor = System.Drawing.Color.Blue
        Me.lbMatXGpo.Location = New System.Drawing.Point(11, 456)
        Me.lbMatXGpo.Name = "lab_maestrosxgrupo"
        Me.lbMatXGpo.Size = New System.Drawing.Size(14, 15)
        Me.lbMatXGpo.TabIndex = 7
        Me.lbMatXGpo.Text = "0"
        '
        'bExMatxGpo
        '
        Me.bExMatxGpo.BackgroundImage = My.Resources.Resources.icono_excel
        Me.bExMatxGpo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bExMatxGpo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bExMatxGpo.Location = New System.Drawing.Point(666, 442)
        Me.bExMatxGpo.Name = "b_exportar_maestrosxgrupo"
        Me.bExMatxGpo.Size = New System.Drawing.Size(41, 36)
        Me.bExMatxGpo.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.bExMatxGpo, "Exportar Materias")
        Me.bExMatxGpo.UseVisualStyleBackColor = True
        Me.bExMatxGpo.Visible = False
        '
        'dgvMatXGpo
        '
        Me.dgvMatXGpo.AllowUserToAddRows = False
        Me.dgvMatXGpo.AllowUserToDeleteRows = False
        Me.dgvMatXGpo.BackgroundColor = System.Drawing.Color.White
        Me.dgvMatXGpo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMatXGpo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMatXGpo.Location = New System.Drawing.Point(3, 8)
        Me.dgvMatXGpo.Name = "dgv_maestrosxgrupo"
        Me.dgvMatXGpo.ReadOnly = True
        Me.dgvMatXGpo.Size = New System.Drawing.Size(725, 428)
        Me.dgvMatXGpo.TabIndex = 0
        Me.dgvMatXGpo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(305, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Datos Evaluación Docente"
        '
        'lbEspera
        '
        Me.lbEspera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEspera.Location = New System.Drawing.Point(22, 84)
        Me.lbEspera.Name = "lbEspera"
        Me.lbEspera.Size = New System.Drawing.Size(755, 512)
        Me.lbEspera.TabIndex = 3
        Me.lbEspera.Text = "Espere, realizando exportación de datos....."
        Me.lbEspera.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbEspera.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        '
        'b_iniciar
        '
        Me.b_iniciar.BackgroundImage = My.Resources.Resources.icono_generar
        Me.b_iniciar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.b_iniciar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_iniciar.ForeColor = System.Drawing.Color.Blue
        Me.b_iniciar.Location = New System.Drawing.Point(719, 43)
        Me.b_iniciar.Name = "b_iniciar"
        Me.b_iniciar.Size = New System.Drawing.Size(43, 38)
        Me.b_iniciar.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.b_iniciar, "Muestra Datos")
        Me.b_iniciar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Ciclo y Periodo"
        '
        'lbCicloPeriodo
        '
        Me.lbCicloPeriodo.ForeColor = System.Drawing.Color.Blue
        Me.lbCicloPeriodo.Location = New System.Drawing.Point(35, 60)
        Me.lbCicloPeriodo.Name = "lab_ciclo_periodo"
        Me.lbCicloPeriodo.Size = New System.Drawing.Size(164, 14)
        Me.lbCicloPeriodo.TabIndex = 4
        Me.lbCicloPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FEvaluacionDocente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(802, 601)
        Me.Controls.Add(Me.lbCicloPeriodo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbEspera)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.b_iniciar)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(818, 640)
        Me.MinimumSize = New System.Drawing.Size(818, 640)
        Me.Name = "FEvaluacionDocente"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos Evaluación Docente"
        Me.TopMost = True
        Me.TabControl.ResumeLayout(False)
        Me.tab_grupos.ResumeLayout(False)
        Me.tab_grupos.PerformLayout()
        CType(Me.dgvGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_inscritos.ResumeLayout(False)
        Me.tab_inscritos.PerformLayout()
        CType(Me.dgvInscripcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_materia.ResumeLayout(False)
        Me.tab_materia.PerformLayout()
        CType(Me.dgvMaterias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_maestros.ResumeLayout(False)
        Me.tab_maestros.PerformLayout()
        CType(Me.dgvMaestros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_maestrosxgrupo.ResumeLayout(False)
        Me.tab_maestrosxgrupo.PerformLayout()
        CType(Me.dgvMatXGpo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents b_iniciar As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tab_grupos As System.Windows.Forms.TabPage
    Friend WithEvents tab_inscritos As System.Windows.Forms.TabPage
    Friend WithEvents tab_materia As System.Windows.Forms.TabPage
    Friend WithEvents dgvInscripcion As System.Windows.Forms.DataGridView
    Friend WithEvents dgvGrupos As System.Windows.Forms.DataGridView
    Friend WithEvents dgvMaterias As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExGrupos As System.Windows.Forms.Button
    Friend WithEvents lbEspera As System.Windows.Forms.Label
    Friend WithEvents btnExInscrpcion As System.Windows.Forms.Button
    Friend WithEvents btnExMaterias As System.Windows.Forms.Button
    Friend WithEvents lbGrupos As System.Windows.Forms.Label
    Friend WithEvents lbInscripcion As System.Windows.Forms.Label
    Friend WithEvents lbMaterias As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbCicloPeriodo As System.Windows.Forms.Label
    Friend WithEvents tab_maestros As System.Windows.Forms.TabPage
    Friend WithEvents tab_maestrosxgrupo As System.Windows.Forms.TabPage
    Friend WithEvents lbMaestros As System.Windows.Forms.Label
    Friend WithEvents btnExMaestros As System.Windows.Forms.Button
    Friend WithEvents dgvMaestros As System.Windows.Forms.DataGridView
    Friend WithEvents dgvMatXGpo As System.Windows.Forms.DataGridView
    Friend WithEvents lbMatXGpo As System.Windows.Forms.Label
    Friend WithEvents bExMatxGpo As System.Windows.Forms.Button
    Friend WithEvents ClaveMateria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClaveGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HORARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClaveEscuela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CicloEscolar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents period As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
