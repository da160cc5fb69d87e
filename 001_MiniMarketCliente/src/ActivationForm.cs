/*
 * Shows this PC's hardware ID so it can be copied, then sends a pasted activation code to
 * Dlicencia.ActivarLicenciaEnBD. The form closes with DialogResult OK only when that call returns
 * true, and Cancel closes it with Cancel, so the caller learns the outcome from ShowDialog.
 */
using System.Windows.Forms;
using System;
using Microsoft.VisualBasic;


namespace MiniMarket_Cliente
{
	public partial class ActivationForm : Form
	{
		public ActivationForm()
		{
			Load += ActivationForm_Load;
			InitializeComponent();
		}

		private void ActivationForm_Load(object sender, EventArgs e)
		{
			try
			{
				// If this fails, the ID box stays empty, so the copy button then does nothing.
				TxtHwid.Text = Dlicencia.ObtenerHardwareID();
			}
			catch (Exception ex)
			{
				Interaction.MsgBox("Error al obtener la firma de hardware local: " + ex.Message, MsgBoxStyle.Critical);
			}
		}

		private void BtnCopy_Click(object sender, EventArgs e)
		{
			try
			{
				if (!string.IsNullOrEmpty(TxtHwid.Text))
				{
					Clipboard.SetText(TxtHwid.Text);
					Interaction.MsgBox("✅ ID de Hardware copiado al portapapeles.", MsgBoxStyle.Information, "Copiado");
				}
			}
			catch (Exception ex)
			{
				Interaction.MsgBox("Error al copiar al portapapeles: " + ex.Message, MsgBoxStyle.Exclamation);
			}
		}

		private void BtnCancel_Click(object sender, EventArgs e)
		{
			DialogResult = DialogResult.Cancel;
			Close();
		}

		private void BtnActivate_Click(object sender, EventArgs e)
		{
			// 1. Se eliminan espacios al inicio y final antes de procesar
			string inputCode = TxtCode.Text.Trim();

			// Pasted text made only of spaces or line breaks is empty after Trim, so it is
			// rejected here before any Dlicencia is created.
			if (string.IsNullOrEmpty(inputCode))
			{
				Interaction.MsgBox("Por favor, pegue el código de activación en el campo de texto.", MsgBoxStyle.Exclamation, "Atención");
				return;
			}

			try
			{
				Dlicencia licenciaDal = new Dlicencia();

				// 2. Se ejecuta la validación pasando el código limpio
				if (licenciaDal.ActivarLicenciaEnBD(inputCode))
				{
					// ✅ ÉXITO: Validación correcta de la Base de Datos
					Interaction.MsgBox("🎉 ¡Activación Exitosa! El servidor Dorsavia ha sido licenciado y registrado en la base de datos.",
									   MsgBoxStyle.Information, "Éxito");

					// OK tells the caller that activation worked. When the result is false, the
					// form stays open so the code can be corrected.
					DialogResult = DialogResult.OK;
					Close();
				}
				else
				{
					// ❌ FALLO: El código no es válido para esta PC
					Interaction.MsgBox("❌ Código de activación inválido. Verifique que no falten caracteres y que corresponda a esta PC.",
									   MsgBoxStyle.Critical, "Error de Activación");
				}
			}
			catch (Exception ex)
			{
				// Errors thrown by Dlicencia are only shown, and the form stays open with no
				// result set.
				Interaction.MsgBox("Error crítico durante la activación: " + ex.Message, MsgBoxStyle.Critical);
			}
		}
	}
}
