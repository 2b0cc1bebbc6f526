namespace libvs
{
    /// <summary>
    /// Data holder for one customer of a registered computer.
    /// </summary>
    public class Customer
    {
    }
}
