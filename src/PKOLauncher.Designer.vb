<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PKOLauncher
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PKOLauncher))
        Me.Start = New System.Windows.Forms.Button()
        Me.exitprog = New System.Windows.Forms.Button()
        Me.compil = New System.Windows.Forms.Button()
        Me.mapeditor = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Start
        '
        Me.Start.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.Start.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Start.Location = New System.Drawing.Point(12, 15)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(174, 25)
        Me.Start.TabIndex = 0
        Me.Start.Text = "Запуск Игры"
        Me.Start.UseVisualStyleBackColor = True
        '
        'exitprog
        '
        Me.exitprog.Location = New System.Drawing.Point(12, 114)
        Me.exitprog.Name = "exitprog"
        Me.exitprog.Size = New System.Drawing.Size(174, 28)
        Me.exitprog.TabIndex = 1
        Me.exitprog.Text = "Выход"
        Me.exitprog.UseVisualStyleBackColor = True
        '
        'compil
        '
        Me.compil.Location = New System.Drawing.Point(12, 46)
        Me.compil.Name = "compil"
        Me.compil.Size = New System.Drawing.Size(174, 28)
        Me.compil.TabIndex = 4
        Me.compil.Text = "Компилятор"
        Me.compil.UseVisualStyleBackColor = True
        '
        'mapeditor
        '
        Me.mapeditor.Location = New System.Drawing.Point(12, 80)
        Me.mapeditor.Name = "mapeditor"
        Me.mapeditor.Size = New System.Drawing.Size(174, 28)
        Me.mapeditor.TabIndex = 5
        Me.mapeditor.Text = "Редактор Карт"
        Me.mapeditor.UseVisualStyleBackColor = True
        '
        'PKOLauncher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(198, 156)
        Me.ControlBox = False
        Me.Controls.Add(Me.mapeditor)
        Me.Controls.Add(Me.compil)
        Me.Controls.Add(Me.exitprog)
        Me.Controls.Add(Me.Start)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PKOLauncher"
        Me.Text = "Пиратия Launcher v1.00"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Start As System.Windows.Forms.Button
    Friend WithEvents exitprog As System.Windows.Forms.Button
    Friend WithEvents compil As System.Windows.Forms.Button
    Friend WithEvents mapeditor As System.Windows.Forms.Button

End Class
