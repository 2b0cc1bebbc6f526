/*
 * Pairs a boolean flag with a link string.
 */
namespace libvs
{
    public class SDetail
    {
        public bool State { get; set; }
        public string Link { get; set; }
    }
}
