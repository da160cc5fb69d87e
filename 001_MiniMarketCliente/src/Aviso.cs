/*
 * Explains why access was refused, picking a message from the shared reason code Loginp.Val and
 * the licensed PC count Loginp.lic, and lets the user open ActivationForm. Either button handler
 * leaves Aviso with DialogResult OK only when activation returns OK.
 */
using System.Windows.Forms;
using System;
using Microsoft.VisualBasic.CompilerServices;


namespace MiniMarket_Cliente
{
    public partial class Aviso
    {
        public Aviso()
        {
            Load += Aviso_Load;
            InitializeComponent();
        }

        private string codigo;
        private string plic;
        private string arma;
        private int lice;
        private int crl;
        private int nlic;

        private void Aviso_Load(object sender, EventArgs e)
        {
            // Val 1 means the licensed PC count is used up, 2 that this PC is disabled, and 3 that
            // the 30-day trial has expired. Any other value keeps the designer text "causa".
            if (Loginp.Val == 1)
            {
                Label3.Text = "La licencia registrada en este equipo es para " + Conversions.ToString(Loginp.lic) + " Pc, si desea habilitar este equipo ingrese en el sistema desde uno de los Pc habilitados en modo Administrador y deshabilite un Equipo, o bien comuniquese con soporte para adquirir una extencion de la licencia que le permita tener mas equipos funcionando.";
            }
            else if (Loginp.Val == 2)
            {
                Label3.Text = "Este Equipo esta inhabilitado para acceder al sistema, consulte con el administrador del sistema";
            }
            else if (Loginp.Val == 3)
            {
                Label3.Text = "La licencia de prueba del sistema valida por 30 Días HA CADUCADO, Comuniquese con soporte para adquirir una Licencia Final";
            }
            // Clearing the shared value stops a later Aviso from showing this reason again unless
            // Val is set anew.
            Loginp.Val = 0;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            Hide(); // Ocultamos origen para claridad

            using (var patch = new ActivationForm())
            {
                // ShowDialog detiene la ejecución hasta que se cierre el ActivationForm
                if (patch.ShowDialog() == DialogResult.OK)
                {
                    DialogResult = DialogResult.OK;
                }
                else
                {
                    // Any result other than OK, such as closing the dialog's window, is passed on
                    // as Cancel.
                    DialogResult = DialogResult.Cancel;
                }
            }

            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // Abre el formulario de activación
            using (var activationForm = new ActivationForm())
            {
                // ShowDialog pausa este formulario hasta que se cierre el de activación
                if (activationForm.ShowDialog() == DialogResult.OK)
                {
                    // Si el código fue correcto se cierra este aviso
                    DialogResult = DialogResult.OK;
                    // Unlike Button1, a cancelled activation leaves this notice open with no
                    // result set, so the user can try again.
                    Close();
                }
            }
        }
    }
}
