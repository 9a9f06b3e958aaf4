namespace Super.ViewModels
{
    /// <summary>
    /// The client as the service returns it.
    /// </summary>
    public class Customer
    {
        public int id { get; set; }
    }
}
