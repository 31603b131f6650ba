/*
 * Sets up the form's controls when it is constructed and releases the component container when the
 * form is disposed.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevComponents.DotNetBar.Keyboard;

namespace Bravara
{
    public partial class Form_AR_Mohasebe : Form
    {
        /// <summary>
        /// Stays null unless assigned, so Dispose must check it before use.
        /// </summary>
        private IContainer components = null;

        public Form_AR_Mohasebe()
        {
            InitializeComponent();

         
        }

        private void ButtonX5_Click(object sender, EventArgs e)
        {

        }

        private void buttonX1_Click(object sender, EventArgs e)
        {

        }

        private void tabControlPanel3_Click(object sender, EventArgs e)
        {

        }

        private void textboxX_fensaro26_TextChanged(object sender, EventArgs e)
        {

        }

        private void tabControl1_Click(object sender, EventArgs e)
        {

        }

        private void tabControlPanel22_Click(object sender, EventArgs e)
        {

        }

        protected override void Dispose(bool disposing)
        {
            // Only an explicit dispose (disposing true) frees the managed components; a finalizer
            // call passes false and skips them.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            // Runs on every path so the base Form always releases its own resources.
            base.Dispose(disposing);
        }
    }
}
