/*
 * Contract for a product's licensing settings, which Product implements.
 */
namespace libvs
{
    public interface IProduct
    {
        string ProductNo { get; set; }
        int PCLimit { get; set; }
        int RemainingDays { get; set; } //In Days
        System.DateTime EntryDate { get; set; }
        string Remark { get; set; }
        bool InBlackList { get; set; }
        /// <summary>
        /// PasswordType and InstallType are both enums declared beside Product.
        /// </summary>
        PasswordType PasswordType { get; set; }
        InstallType InstallType { get; set; }
        string PartyName { get; set; }
        bool HideCompanyLine { get; set; }
    }
}
