/*
 * Concrete IProduct record that also holds a list of Computer entries, plus the two enums its
 * settings use.
 */
using System.Collections.Generic;

namespace libvs
{
    public class Product : IProduct
    {
        public string ProductNo { get; set; }
        public int PCLimit { get; set; }
        public int RemainingDays { get; set; } //In Days
        public System.DateTime EntryDate { get; set; }
        public string Remark { get; set; }
        public bool InBlackList { get; set; }
        public PasswordType PasswordType { get; set; }
        public InstallType InstallType { get; set; }
        public string PartyName { get; set; }
        public bool HideCompanyLine { get; set; }
        /// <summary>
        /// Not part of IProduct, and null until assigned.
        /// </summary>
        public List<Computer> Computers { get; set; }
    }

    public enum PasswordType
    {
        /// <summary>
        /// First member, so a default PasswordType is NONE.
        /// </summary>
        NONE,
        TEMPORARY,
        PERMANENT
    }

    public enum InstallType
    {
        OFFLINE,
        ONLINE
    }
}
