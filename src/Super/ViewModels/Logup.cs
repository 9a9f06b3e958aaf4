/*
 * A Windows Forms screen that collects customer details plus a username and password, and
 * registers them through two HTTP calls. The register button first checks that all eight text
 * boxes hold text. It then posts the customer fields as JSON to Router.Customer, and sends the
 * returned id with the credentials to Router.Usuario. If the user post fails, the customer just
 * created is deleted again. The cancel button hides this form and opens a new Login form.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace Super.ViewModels
{
    public class Logup : Form
    {
        private TextBox txt_cuil;
        private Label label7;
        private TextBox txt_email;
        private Label label6;
        private TextBox txt_celular;
        private Label label5;
        private TextBox txt_direccion;
        private Label label4;
        private TextBox txt_apellido;
        private Label label3;
        private TextBox txt_nombre;
        private Label label2;
        private Label label1;
        private TextBox txt_username;
        private Label label8;
        private Button button4;
        private Button btn_registrar;
        private TextBox txt_password;
        private Button btn_cancelar;
        private Label label9;
        /// <summary>
        /// Disposed in Dispose, but InitializeComponent never assigns it, so it stays null and that
        /// branch does nothing.
        /// </summary>
        private IContainer components = null;

        public Logup()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Returns true only when every box has text. A box holding only spaces passes, because
        /// IsNullOrEmpty does not trim. On failure it shows one message for all missing fields.
        /// </summary>
        public bool verificarComboBoxs()
        {
            if (string.IsNullOrEmpty(txt_nombre.Text)
                || string.IsNullOrEmpty(txt_apellido.Text)
                || string.IsNullOrEmpty(txt_direccion.Text)
                || string.IsNullOrEmpty(txt_celular.Text)
                || string.IsNullOrEmpty(txt_email.Text)
                || string.IsNullOrEmpty(txt_cuil.Text)
                || string.IsNullOrEmpty(txt_username.Text)
                || string.IsNullOrEmpty(txt_password.Text)
                )
            {
                MessageBox.Show("Falta colocar algún dato.");
                return false;
            }
            else
            {
                return true;
            }
        }

        /// <summary>
        /// Uses a new HttpClient for each call, disposed when the using block ends. A non-success
        /// status (after showing the code and reason) or any exception (after showing its message)
        /// gives null, which callers treat as failure.
        /// </summary>
        private static async Task<Customer> PostCustomerAsync(string jsonData)
        {
            string apiUrl = Router.Customer;

            using (HttpClient httpClient = new HttpClient())
            {
                httpClient.DefaultRequestHeaders.Add("Accept", "application/json");
                var content = new StringContent(jsonData, Encoding.UTF8, "application/json");
                try
                {
                    HttpResponseMessage response = await httpClient.PostAsync(apiUrl, content);
                    if (response.IsSuccessStatusCode)
                    {
                        string jsonResponse = await response.Content.ReadAsStringAsync();
                        return Newtonsoft.Json.JsonConvert.DeserializeObject<Customer>(jsonResponse);
                    }
                    else
                    {
                        MessageBox.Show($"Error en la solicitud: {response.StatusCode} - {response.ReasonPhrase}");
                        return null;
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show("Error: " + ex.Message);
                    return null;
                }
            }
        }

        /// <summary>
        /// The id is appended to the route, so id 42 targets Router.Customer + "/42". Unlike the
        /// post methods, it shows no message on failure. It returns null for both bad status and
        /// exception, and btn_registrar_Click picks its message from that.
        /// </summary>
        private static async Task<Customer> DeleteCustomerAsync(int customerId)
        {
            string apiUrl = Router.Customer + "/" + customerId.ToString();

            using (HttpClient httpClient = new HttpClient())
            {
                httpClient.DefaultRequestHeaders.Add("Accept", "application/json");
                try
                {
                    HttpResponseMessage response = await httpClient.DeleteAsync(apiUrl);
                    if (response.IsSuccessStatusCode)
                    {
                        string jsonResponse = await response.Content.ReadAsStringAsync();
                        return Newtonsoft.Json.JsonConvert.DeserializeObject<Customer>(jsonResponse);
                    }
                    else
                    {
                        return null;
                    }
                }
                catch (Exception)
                {
                    return null;
                }
            }
        }

        /// <summary>
        /// Follows the same pattern as PostCustomerAsync, but against Router.Usuario and
        /// deserializing into User.
        /// </summary>
        private static async Task<User> PostUserAsync(string jsonData)
        {
            string apiUrl = Router.Usuario;
            using (HttpClient httpClient = new HttpClient())
            {
                httpClient.DefaultRequestHeaders.Add("Accept", "application/json");
                var content = new StringContent(jsonData, Encoding.UTF8, "application/json");
                try
                {
                    HttpResponseMessage response = await httpClient.PostAsync(apiUrl, content);
                    if (response.IsSuccessStatusCode)
                    {
                        string jsonResponse = await response.Content.ReadAsStringAsync();
                        return Newtonsoft.Json.JsonConvert.DeserializeObject<User>(jsonResponse);
                    }
                    else
                    {
                        MessageBox.Show($"Error en la solicitud: {response.StatusCode} - {response.ReasonPhrase}");
                        return null;
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show("Error: " + ex.Message);
                    return null;
                }
            }
        }

        /// <summary>
        /// An async void event handler, so exceptions thrown after an await are not caught by the
        /// caller. Both post helpers catch their own.
        /// </summary>
        private async void btn_registrar_Click(object sender, EventArgs e)
        {
            if (verificarComboBoxs())
            {
                // Disabled across the awaits so further clicks cannot start a second registration.
                // It is re-enabled once the attempt ends, whether it succeeded or failed.
                btn_registrar.Enabled = false;
                // The anonymous object's property names become the JSON keys; the C.U.I.L box
                // feeds the key cuit.
                var data = new
                {
                    first_name = txt_nombre.Text,
                    last_name = txt_apellido.Text,
                    address = txt_direccion.Text,
                    phone_number = txt_celular.Text,
                    email = txt_email.Text,
                    cuit = txt_cuil.Text
                };
                string jsonData = Newtonsoft.Json.JsonConvert.SerializeObject(data);
                Customer custom = await PostCustomerAsync(jsonData);
                if (custom != null)
                {
                    // The created customer's id ties the new user to that customer.
                    var data2 = new
                    {
                        id = custom.id,
                        username = txt_username.Text,
                        password = txt_password.Text
                    };

                    string jsonData2 = Newtonsoft.Json.JsonConvert.SerializeObject(data2);
                    User usuario = await PostUserAsync(jsonData2);
                    // A failed user post rolls back the customer. A non-null delete result means
                    // the rollback went through; otherwise the customer may remain, and the
                    // support message is shown.
                    if (usuario == null && custom != null)
                    {
                        Customer customDeleted = await DeleteCustomerAsync(custom.id);
                        if (customDeleted != null)
                        {
                            MessageBox.Show("No se pudo crear el usuario");
                        }
                        else
                        {
                            MessageBox.Show("Error al crer usuario, contactar con soporte ténico");
                        }
                    }
                    else
                    {
                        // Reached only when both posts succeeded. On any failure the form stays
                        // open with the entered data so the user can retry.
                        this.Close();
                    }
                }
                btn_registrar.Enabled = true;
            }
        }

        /// <summary>
        /// Hides rather than closes, so this form object stays alive, and a fresh Login is created
        /// on every click.
        /// </summary>
        private void btn_cancelar_Click(object sender, EventArgs e)
        {
            this.Hide();
            Login p = new Login();
            p.Show();
        }

        private void Logup_Load(object sender, EventArgs e)
        {

        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds and places the controls and wires Click on btn_registrar and btn_cancelar. It
        /// sets PasswordChar to mask the password. A borderless, maximized window fills the screen
        /// with no title bar.
        /// </summary>
        private void InitializeComponent()
        {
            txt_cuil = new TextBox();
            label7 = new Label();
            txt_email = new TextBox();
            label6 = new Label();
            txt_celular = new TextBox();
            label5 = new Label();
            txt_direccion = new TextBox();
            label4 = new Label();
            txt_apellido = new TextBox();
            label3 = new Label();
            txt_nombre = new TextBox();
            label2 = new Label();
            label1 = new Label();
            txt_username = new TextBox();
            label8 = new Label();
            button4 = new Button();
            btn_registrar = new Button();
            txt_password = new TextBox();
            btn_cancelar = new Button();
            label9 = new Label();
            SuspendLayout();
            // 
            // txt_cuil
            // 
            txt_cuil.Anchor = AnchorStyles.Top;
            txt_cuil.Location = new Point(505, 318);
            txt_cuil.Name = "txt_cuil";
            txt_cuil.Size = new Size(186, 27);
            txt_cuil.TabIndex = 37;
            // 
            // label7
            // 
            label7.Anchor = AnchorStyles.Top;
            label7.AutoSize = true;
            label7.Location = new Point(501, 294);
            label7.Name = "label7";
            label7.Size = new Size(58, 21);
            label7.TabIndex = 36;
            label7.Text = "C.U.I.L";
            // 
            // txt_email
            // 
            txt_email.Anchor = AnchorStyles.Top;
            txt_email.Location = new Point(279, 318);
            txt_email.Name = "txt_email";
            txt_email.Size = new Size(198, 27);
            txt_email.TabIndex = 35;
            // 
            // label6
            // 
            label6.Anchor = AnchorStyles.Top;
            label6.AutoSize = true;
            label6.Location = new Point(275, 294);
            label6.Name = "label6";
            label6.Size = new Size(51, 21);
            label6.TabIndex = 34;
            label6.Text = "Email";
            // 
            // txt_celular
            // 
            txt_celular.Anchor = AnchorStyles.Top;
            txt_celular.Location = new Point(498, 240);
            txt_celular.Name = "txt_celular";
            txt_celular.Size = new Size(193, 27);
            txt_celular.TabIndex = 33;
            // 
            // label5
            // 
            label5.Anchor = AnchorStyles.Top;
            label5.AutoSize = true;
            label5.Location = new Point(494, 216);
            label5.Name = "label5";
            label5.Size = new Size(65, 21);
            label5.TabIndex = 32;
            label5.Text = "Celular";
            // 
            // txt_direccion
            // 
            txt_direccion.Anchor = AnchorStyles.Top;
            txt_direccion.Location = new Point(279, 240);
            txt_direccion.Name = "txt_direccion";
            txt_direccion.Size = new Size(198, 27);
            txt_direccion.TabIndex = 31;
            // 
            // label4
            // 
            label4.Anchor = AnchorStyles.Top;
            label4.AutoSize = true;
            label4.Location = new Point(275, 216);
            label4.Name = "label4";
            label4.Size = new Size(83, 21);
            label4.TabIndex = 30;
            label4.Text = "Dirección";
            label4.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // txt_apellido
            // 
            txt_apellido.Anchor = AnchorStyles.Top;
            txt_apellido.Location = new Point(498, 170);
            txt_apellido.Name = "txt_apellido";
            txt_apellido.Size = new Size(193, 27);
            txt_apellido.TabIndex = 29;
            // 
            // label3
            // 
            label3.Anchor = AnchorStyles.Top;
            label3.AutoSize = true;
            label3.Location = new Point(494, 146);
            label3.Name = "label3";
            label3.Size = new Size(74, 21);
            label3.TabIndex = 28;
            label3.Text = "Apellido";
            label3.TextAlign = ContentAlignment.TopCenter;
            // 
            // txt_nombre
            // 
            txt_nombre.Anchor = AnchorStyles.Top;
            txt_nombre.Location = new Point(279, 170);
            txt_nombre.Name = "txt_nombre";
            txt_nombre.Size = new Size(198, 27);
            txt_nombre.TabIndex = 27;
            // 
            // label2
            // 
            label2.Anchor = AnchorStyles.Top;
            label2.AutoSize = true;
            label2.Location = new Point(275, 146);
            label2.Name = "label2";
            label2.Size = new Size(73, 21);
            label2.TabIndex = 26;
            label2.Text = "Nombre";
            label2.TextAlign = ContentAlignment.TopRight;
            // 
            // label1
            // 
            label1.Anchor = AnchorStyles.Top;
            label1.AutoSize = true;
            label1.Font = new Font("Century Gothic", 24F, FontStyle.Bold, GraphicsUnit.Point, 0);
            label1.Location = new Point(367, 58);
            label1.Name = "label1";
            label1.Size = new Size(223, 38);
            label1.TabIndex = 38;
            label1.Text = "Crear usuario";
            label1.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // txt_username
            // 
            txt_username.Anchor = AnchorStyles.Top;
            txt_username.Location = new Point(279, 395);
            txt_username.Name = "txt_username";
            txt_username.Size = new Size(411, 27);
            txt_username.TabIndex = 39;
            // 
            // label8
            // 
            label8.Anchor = AnchorStyles.Top;
            label8.AutoSize = true;
            label8.Location = new Point(275, 371);
            label8.Name = "label8";
            label8.Size = new Size(90, 21);
            label8.TabIndex = 38;
            label8.Text = "UserName";
            // 
            // button4
            // 
            button4.Anchor = AnchorStyles.Top;
            button4.BackColor = Color.IndianRed;
            button4.Font = new Font("Century Gothic", 12F, FontStyle.Bold, GraphicsUnit.Point, 0);
            button4.ForeColor = Color.White;
            button4.Location = new Point(355, 767);
            button4.Name = "button4";
            button4.Size = new Size(238, 45);
            button4.TabIndex = 42;
            button4.Text = "Cancelar";
            button4.UseVisualStyleBackColor = false;
            // 
            // btn_registrar
            // 
            btn_registrar.Anchor = AnchorStyles.Top;
            btn_registrar.BackColor = Color.DarkSeaGreen;
            btn_registrar.Font = new Font("Century Gothic", 12F, FontStyle.Bold, GraphicsUnit.Point, 0);
            btn_registrar.ForeColor = Color.White;
            btn_registrar.Location = new Point(279, 555);
            btn_registrar.Name = "btn_registrar";
            btn_registrar.Size = new Size(185, 49);
            btn_registrar.TabIndex = 40;
            btn_registrar.Text = "Registrar";
            btn_registrar.UseVisualStyleBackColor = false;
            btn_registrar.Click += btn_registrar_Click;
            // 
            // txt_password
            // 
            txt_password.Anchor = AnchorStyles.Top;
            txt_password.Location = new Point(279, 485);
            txt_password.Name = "txt_password";
            txt_password.PasswordChar = '*';
            txt_password.Size = new Size(411, 27);
            txt_password.TabIndex = 44;
            // 
            // btn_cancelar
            // 
            btn_cancelar.Anchor = AnchorStyles.Top;
            btn_cancelar.BackColor = Color.IndianRed;
            btn_cancelar.Font = new Font("Century Gothic", 12F, FontStyle.Bold, GraphicsUnit.Point, 0);
            btn_cancelar.ForeColor = Color.White;
            btn_cancelar.Location = new Point(505, 557);
            btn_cancelar.Name = "btn_cancelar";
            btn_cancelar.Size = new Size(185, 45);
            btn_cancelar.TabIndex = 57;
            btn_cancelar.Text = "Cancelar";
            btn_cancelar.UseVisualStyleBackColor = false;
            btn_cancelar.Click += btn_cancelar_Click;
            // 
            // label9
            // 
            label9.Anchor = AnchorStyles.Top;
            label9.AutoSize = true;
            label9.Location = new Point(275, 461);
            label9.Name = "label9";
            label9.Size = new Size(82, 21);
            label9.TabIndex = 58;
            label9.Text = "Password";
            // 
            // Logup
            // 
            AutoScaleDimensions = new SizeF(10F, 21F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(954, 636);
            Controls.Add(label9);
            Controls.Add(btn_cancelar);
            Controls.Add(txt_password);
            Controls.Add(button4);
            Controls.Add(btn_registrar);
            Controls.Add(txt_username);
            Controls.Add(label8);
            Controls.Add(label1);
            Controls.Add(txt_cuil);
            Controls.Add(label7);
            Controls.Add(txt_email);
            Controls.Add(label6);
            Controls.Add(txt_celular);
            Controls.Add(label5);
            Controls.Add(txt_direccion);
            Controls.Add(label4);
            Controls.Add(txt_apellido);
            Controls.Add(label3);
            Controls.Add(txt_nombre);
            Controls.Add(label2);
            Font = new Font("Century Gothic", 12F, FontStyle.Regular, GraphicsUnit.Point, 0);
            FormBorderStyle = FormBorderStyle.None;
            Margin = new Padding(4);
            Name = "Logup";
            Text = "Logup";
            WindowState = FormWindowState.Maximized;
            Load += Logup_Load;
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
