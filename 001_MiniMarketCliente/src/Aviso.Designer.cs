using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace MiniMarket_Cliente
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class Aviso : global::System.Windows.Forms.Form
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
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(Aviso));
            PictureBox1 = new PictureBox();
            PictureBox2 = new PictureBox();
            Label1 = new Label();
            Label2 = new Label();
            Label3 = new Label();
            ((ISupportInitialize)PictureBox1).BeginInit();
            ((ISupportInitialize)PictureBox2).BeginInit();
            SuspendLayout();
            // 
            // PictureBox1
            // 
            PictureBox1.Image = (Image)resources.GetObject("PictureBox1.Image");
            PictureBox1.Location = new Point(-2, 12);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new Size(226, 80);
            PictureBox1.TabIndex = 0;
            PictureBox1.TabStop = false;
            // 
            // PictureBox2
            // 
            PictureBox2.Image = (Image)resources.GetObject("PictureBox2.Image");
            PictureBox2.Location = new Point(8, 98);
            PictureBox2.Name = "PictureBox2";
            PictureBox2.Size = new Size(216, 181);
            PictureBox2.SizeMode = PictureBoxSizeMode.Zoom;
            PictureBox2.TabIndex = 1;
            PictureBox2.TabStop = false;
            // 
            // Label1
            // 
            Label1.Font = new Font("Microsoft Sans Serif", 15.75F);
            Label1.ForeColor = Color.Yellow;
            Label1.Location = new Point(241, 12);
            Label1.Name = "Label1";
            Label1.Size = new Size(256, 67);
            Label1.TabIndex = 2;
            Label1.Text = "No es posible acceder al sistema";
            Label1.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // Label2
            // 
            Label2.Font = new Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold);
            Label2.ForeColor = Color.White;
            Label2.Location = new Point(241, 82);
            Label2.Name = "Label2";
            Label2.Size = new Size(256, 26);
            Label2.TabIndex = 3;
            Label2.Text = "Posibles causas :";
            Label2.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // Label3
            // 
            Label3.Font = new Font("Microsoft Sans Serif", 9F);
            Label3.ForeColor = Color.White;
            Label3.ImageAlign = ContentAlignment.MiddleLeft;
            Label3.Location = new Point(241, 113);
            Label3.Name = "Label3";
            Label3.Size = new Size(256, 165);
            Label3.TabIndex = 4;
            Label3.Text = "causa";
            // 
            // Aviso
            // 
            AutoScaleDimensions = new SizeF(7F, 15F);
            AutoScaleMode = AutoScaleMode.Font;
            BackColor = SystemColors.ActiveCaptionText;
            ClientSize = new Size(509, 290);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(PictureBox2);
            Controls.Add(PictureBox1);
            Icon = (Icon)resources.GetObject("$this.Icon");
            MaximumSize = new Size(525, 442);
            Name = "Aviso";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Dorsavia - Aviso Importante";
            ((ISupportInitialize)PictureBox1).EndInit();
            ((ISupportInitialize)PictureBox2).EndInit();
            ResumeLayout(false);
        }

        internal virtual PictureBox PictureBox1
        {
            get
            {
                return _PictureBox1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _PictureBox1 = value;
            }
        }

        private PictureBox _PictureBox1;

        internal virtual PictureBox PictureBox2
        {
            get
            {
                return _PictureBox2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _PictureBox2 = value;
            }
        }

        private PictureBox _PictureBox2;

        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private Label _Label1;

        internal virtual Label Label2
        {
            get
            {
                return _Label2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private Label _Label2;

        internal virtual Label Label3
        {
            get
            {
                return _Label3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        private Label _Label3;
    }
}
