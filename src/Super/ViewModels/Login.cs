/*
 * A form whose caption is Login, with nothing else set.
 */
using System.Windows.Forms;

namespace Super.ViewModels
{
    public class Login : Form
    {
        public Login()
        {
            Text = "Login";
        }
    }
}
