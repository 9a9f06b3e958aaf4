/*
 * Starts the bash-served stub service and polls it until it answers, then shows a Logup form under
 * a Windows Forms synchronization context. Each test fills the form's private text boxes by
 * reflection and clicks its buttons. A timer closes every message box that appears and records its
 * text. Afterwards the test reads what the service stored over HTTP. Dispose disposes all forms
 * and stops the service if it is still running.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;
using Super.ViewModels;
using Xunit;

/// <summary>
/// Tests of what the registration screen does, each against a fresh copy of the service stand-in
/// (stubs/serve.sh), checking over HTTP what it stored.
/// </summary>
public class LogupTests : IDisposable
{
    /// <summary>
    /// Reaches private instance fields: the form's controls and the message box's text field.
    /// </summary>
    private const BindingFlags Hidden = BindingFlags.Instance | BindingFlags.NonPublic;
    private readonly Process service;
    private readonly Logup form;
    private readonly List<string> messages = new List<string>();
    /// <summary>
    /// Runs once, while the first message box is still open; a test can replace it to act mid-flow.
    /// </summary>
    private Action onFirstMessage = () => { };

    public LogupTests()
    {
        // Walks up from the output folder until a directory holding stubs is found.
        string root = AppDomain.CurrentDomain.BaseDirectory;
        while (!Directory.Exists(Path.Combine(root, "stubs")))
            root = Path.GetDirectoryName(root);
        // The quotes keep a path with spaces as one bash argument.
        service = Process.Start(new ProcessStartInfo("bash", "\"" + Path.Combine(root, "stubs", "serve.sh") + "\"")
        {
            UseShellExecute = false,
            RedirectStandardOutput = true
        });
        // Any exception, such as a refused connection or a body that is not JSON, counts as not
        // ready yet.
        Until(() => { try { Get("customer"); return true; } catch (Exception) { return false; } });

        // Lets continuations posted through the context run on this thread whenever Until or
        // DoEvents pumps messages.
        SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
        form = new Logup();
        form.Show();
        Application.DoEvents();
    }

    public void Dispose()
    {
        form.Dispose();
        // ToList copies the Login forms first, because disposing one removes it from OpenForms.
        foreach (var login in Application.OpenForms.OfType<Login>().ToList())
            login.Dispose();
        // FailedDeleteAsksToCallSupport may already have killed it.
        if (!service.HasExited)
        {
            service.Kill();
            service.WaitForExit();
        }
    }

    private static JArray Get(string path)
    {
        // Blocks on Result; it throws if the service is down or the body is not a JSON array.
        using (var client = new HttpClient())
            return JArray.Parse(client.GetStringAsync("http://localhost:3000/" + path).Result);
    }

    /// <summary>Stores an account under id 1, the id the service gives the first client.</summary>
    private static void TakeAccountOfFirstClient()
    {
        // Throws if the post is refused, so a test never starts without this account.
        using (var client = new HttpClient())
            client.PostAsync("http://localhost:3000/usuario", new StringContent("{\"id\":1}", System.Text.Encoding.UTF8, "application/json")).Result.EnsureSuccessStatusCode();
    }

    private static void Until(Func<bool> done)
    {
        var watch = Stopwatch.StartNew();
        // Pumps messages every 20 ms for at most 15 seconds.
        while (!done() && watch.Elapsed < TimeSpan.FromSeconds(15))
        {
            Application.DoEvents();
            Thread.Sleep(20);
        }
        // Done is checked once more, so a condition that became true at the deadline still passes.
        Assert.True(done(), "timed out");
    }

    /// <summary>
    /// Throws NullReferenceException if the form has no field of that name.
    /// </summary>
    private T Field<T>(string name) => (T)typeof(Logup).GetField(name, Hidden).GetValue(form);

    private void Fill(string password = "secreto")
    {
        Field<TextBox>("txt_nombre").Text = "Ana";
        Field<TextBox>("txt_apellido").Text = "Paz";
        Field<TextBox>("txt_direccion").Text = "Calle 1";
        Field<TextBox>("txt_celular").Text = "555";
        Field<TextBox>("txt_email").Text = "ana@example.org";
        Field<TextBox>("txt_cuil").Text = "20-1-3";
        Field<TextBox>("txt_username").Text = "ana";
        // Passing an empty password leaves exactly one field empty.
        Field<TextBox>("txt_password").Text = password;
    }

    /// <summary>Clicks Registrar, closing and noting each message box, until done holds.</summary>
    private void Register(Func<bool> done)
    {
        // The timer ticks through the message loop, which runs inside a modal box or during
        // Until's DoEvents.
        using (var closer = new System.Windows.Forms.Timer { Interval = 50 })
        {
            closer.Tick += (s, e) =>
            {
                var box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.GetType().Name == "MessageBoxForm");
                if (box == null) return;
                messages.Add((string)box.GetType().GetField("msgbox_text", Hidden).GetValue(box));
                // The count check makes the hook run for the first message only.
                if (messages.Count == 1) onFirstMessage();
                box.Close();
            };
            closer.Start();
            Field<Button>("btn_registrar").PerformClick();
            Until(done);
        }
    }

    [Fact]
    public void StartOpensTheScreen()
    {
        Assert.True(form.Visible);
        Assert.Equal("Crear usuario", Field<Label>("label1").Text);
    }

    [Fact]
    public void RegistrarStoresTheClientThenItsAccountAndCloses()
    {
        Fill();
        // A non-zero PasswordChar means the password box masks its text.
        Assert.NotEqual('\0', Field<TextBox>("txt_password").PasswordChar);
        // On success the form disposes itself.
        Register(() => form.IsDisposed);

        Assert.Empty(messages);
        var client = (JObject)Assert.Single(Get("customer"));
        Assert.Equal("Ana", (string)client["first_name"]);
        Assert.Equal("Paz", (string)client["last_name"]);
        Assert.Equal("Calle 1", (string)client["address"]);
        Assert.Equal("555", (string)client["phone_number"]);
        Assert.Equal("ana@example.org", (string)client["email"]);
        Assert.Equal("20-1-3", (string)client["cuit"]);
        var account = (JObject)Assert.Single(Get("usuario"));
        // The account takes the id the service gave the client.
        Assert.Equal((int)client["id"], (int)account["id"]);
        Assert.Equal("ana", (string)account["username"]);
        Assert.Equal("secreto", (string)account["password"]);
    }

    [Fact]
    public void RegistrarWithAFieldEmptySendsNothing()
    {
        Fill(password: "");
        Register(() => messages.Count == 1);

        Assert.Equal("Falta colocar algún dato.", messages[0]);
        // Client creation comes before the account, so an empty customer list shows nothing was
        // posted.
        Assert.Empty(Get("customer"));
        Assert.False(form.IsDisposed);
    }

    [Fact]
    public void FailedAccountDeletesTheClientAgain()
    {
        TakeAccountOfFirstClient();
        Fill();
        // Expects the account error and then the failure notice.
        Register(() => messages.Count == 2);

        Assert.StartsWith("Error en la solicitud: InternalServerError", messages[0]);
        Assert.Equal("No se pudo crear el usuario", messages[1]);
        // An empty list means the client was deleted again.
        Assert.Empty(Get("customer"));
        Assert.False(form.IsDisposed);
    }

    [Fact]
    public void FailedDeleteAsksToCallSupport()
    {
        TakeAccountOfFirstClient();
        // Killing the service after the first message makes the following delete fail.
        onFirstMessage = () => { service.Kill(); service.WaitForExit(); };
        Fill();
        Register(() => messages.Count == 2);

        Assert.Equal("Error al crer usuario, contactar con soporte ténico", messages[1]);
    }

    [Fact]
    public void CancelarHidesTheScreenAndShowsLogin()
    {
        Field<Button>("btn_cancelar").PerformClick();
        Application.DoEvents();

        // The form is hidden, not disposed.
        Assert.False(form.Visible);
        Assert.True(Assert.Single(Application.OpenForms.OfType<Login>()).Visible);
    }
}
