using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace MiniMarket_Cliente
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ActivationForm : global::System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: El Diseñador de Windows Forms requiere lo siguiente.
        // Se puede modificar mediante el Diseñador de Windows Forms.
        // No lo modifique mediante el editor de código.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(ActivationForm));
            LabelTitle = new Label();
            LabelHwid = new Label();
            TxtHwid = new TextBox();
            BtnCopy = new Button();
            LabelCode = new Label();
            TxtCode = new TextBox();
            BtnActivate = new Button();
            BtnCancel = new Button();
            SuspendLayout();
            // 
            // LabelTitle
            // 
            LabelTitle.Font = new Font("Microsoft Sans Serif", 16F, FontStyle.Bold);
            LabelTitle.ForeColor = Color.FromArgb(99, 102, 241);
            LabelTitle.Location = new Point(12, 19);
            LabelTitle.Name = "LabelTitle";
            LabelTitle.Size = new Size(460, 35);
            LabelTitle.TabIndex = 0;
            LabelTitle.Text = "Activación de Licencia Dorsavia";
            LabelTitle.TextAlign = ContentAlignment.TopCenter;
            // 
            // LabelHwid
            // 
            LabelHwid.AutoSize = true;
            LabelHwid.Font = new Font("Segoe UI", 9F, FontStyle.Bold);
            LabelHwid.ForeColor = Color.FromArgb(226, 232, 240);
            LabelHwid.Location = new Point(20, 68);
            LabelHwid.Name = "LabelHwid";
            LabelHwid.Size = new Size(231, 15);
            LabelHwid.TabIndex = 1;
            LabelHwid.Text = "ID de Hardware de esta PC (Fingerprint):";
            // 
            // TxtHwid
            // 
            TxtHwid.BackColor = Color.FromArgb(15, 23, 42);
            TxtHwid.BorderStyle = BorderStyle.FixedSingle;
            TxtHwid.Font = new Font("Consolas", 11.25F, FontStyle.Bold, GraphicsUnit.Point, 0);
            TxtHwid.ForeColor = Color.FromArgb(56, 189, 248);
            TxtHwid.Location = new Point(23, 90);
            TxtHwid.Name = "TxtHwid";
            TxtHwid.ReadOnly = true;
            TxtHwid.Size = new Size(325, 25);
            TxtHwid.TabIndex = 2;
            TxtHwid.TextAlign = HorizontalAlignment.Center;
            // 
            // BtnCopy
            // 
            BtnCopy.BackColor = Color.FromArgb(30, 41, 59);
            BtnCopy.FlatStyle = FlatStyle.Flat;
            BtnCopy.Font = new Font("Segoe UI", 9F, FontStyle.Bold);
            BtnCopy.ForeColor = Color.White;
            BtnCopy.Location = new Point(354, 89);
            BtnCopy.Name = "BtnCopy";
            BtnCopy.Size = new Size(107, 26);
            BtnCopy.TabIndex = 3;
            BtnCopy.Text = "Copiar ID";
            BtnCopy.UseVisualStyleBackColor = false;
            // 
            // LabelCode
            // 
            LabelCode.AutoSize = true;
            LabelCode.Font = new Font("Segoe UI", 9F, FontStyle.Bold);
            LabelCode.ForeColor = Color.FromArgb(226, 232, 240);
            LabelCode.Location = new Point(20, 137);
            LabelCode.Name = "LabelCode";
            LabelCode.Size = new Size(181, 15);
            LabelCode.TabIndex = 4;
            LabelCode.Text = "Ingrese el código de activación:";
            // 
            // TxtCode
            // 
            TxtCode.BackColor = Color.FromArgb(15, 23, 42);
            TxtCode.BorderStyle = BorderStyle.FixedSingle;
            TxtCode.Font = new Font("Consolas", 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            TxtCode.ForeColor = Color.FromArgb(16, 185, 129);
            TxtCode.Location = new Point(23, 159);
            TxtCode.Multiline = true;
            TxtCode.Name = "TxtCode";
            TxtCode.ScrollBars = ScrollBars.Vertical;
            TxtCode.Size = new Size(438, 142);
            TxtCode.TabIndex = 5;
            // 
            // BtnActivate
            // 
            BtnActivate.BackColor = Color.FromArgb(99, 102, 241);
            BtnActivate.FlatStyle = FlatStyle.Flat;
            BtnActivate.Font = new Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, 0);
            BtnActivate.ForeColor = Color.White;
            BtnActivate.Location = new Point(202, 319);
            BtnActivate.Name = "BtnActivate";
            BtnActivate.Size = new Size(259, 38);
            BtnActivate.TabIndex = 6;
            BtnActivate.Text = "Registrar y Activar Licencia";
            BtnActivate.UseVisualStyleBackColor = false;
            // 
            // BtnCancel
            // 
            BtnCancel.BackColor = Color.FromArgb(15, 23, 42);
            BtnCancel.FlatStyle = FlatStyle.Flat;
            BtnCancel.Font = new Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, 0);
            BtnCancel.ForeColor = Color.FromArgb(148, 163, 184);
            BtnCancel.Location = new Point(23, 319);
            BtnCancel.Name = "BtnCancel";
            BtnCancel.Size = new Size(163, 38);
            BtnCancel.TabIndex = 7;
            BtnCancel.Text = "Salir sin Activar";
            BtnCancel.UseVisualStyleBackColor = false;
            // 
            // ActivationForm
            // 
            AutoScaleDimensions = new SizeF(7F, 15F);
            AutoScaleMode = AutoScaleMode.Font;
            BackColor = Color.FromArgb(42, 52, 93);
            ClientSize = new Size(484, 381);
            Controls.Add(BtnCancel);
            Controls.Add(BtnActivate);
            Controls.Add(TxtCode);
            Controls.Add(LabelCode);
            Controls.Add(BtnCopy);
            Controls.Add(TxtHwid);
            Controls.Add(LabelHwid);
            Controls.Add(LabelTitle);
            FormBorderStyle = FormBorderStyle.FixedDialog;
            Icon = (Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "ActivationForm";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Activación del Servidor Dorsavia";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual Label LabelTitle { get; set; }
        internal virtual Label LabelHwid { get; set; }
        internal virtual TextBox TxtHwid { get; set; }
        internal virtual Button BtnCopy
        {
            get
            {
                return _BtnCopy;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var value_EventHandler = new global::System.EventHandler(BtnCopy_Click);
                if (_BtnCopy is not null)
                {
                    _BtnCopy.Click -= value_EventHandler;
                }

                _BtnCopy = value;
                if (_BtnCopy is not null)
                {
                    _BtnCopy.Click += value_EventHandler;
                }
            }
        }

        private global::System.Windows.Forms.Button _BtnCopy;
        internal virtual Label LabelCode { get; set; }
        internal virtual TextBox TxtCode { get; set; }
        internal virtual Button BtnActivate
        {
            get
            {
                return _BtnActivate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var value_EventHandler = new global::System.EventHandler(BtnActivate_Click);
                if (_BtnActivate is not null)
                {
                    _BtnActivate.Click -= value_EventHandler;
                }

                _BtnActivate = value;
                if (_BtnActivate is not null)
                {
                    _BtnActivate.Click += value_EventHandler;
                }
            }
        }

        private global::System.Windows.Forms.Button _BtnActivate;
        internal virtual Button BtnCancel
        {
            get
            {
                return _BtnCancel;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var value_EventHandler = new global::System.EventHandler(BtnCancel_Click);
                if (_BtnCancel is not null)
                {
                    _BtnCancel.Click -= value_EventHandler;
                }

                _BtnCancel = value;
                if (_BtnCancel is not null)
                {
                    _BtnCancel.Click += value_EventHandler;
                }
            }
        }

        private global::System.Windows.Forms.Button _BtnCancel;
    }
}
