/*
 * Plain data record for one computer entry, with registration fields, hardware identifiers, status
 * flags and a list of linked Customer objects.
 */
using System;
using System.Collections.Generic;

namespace libvs
{
    public class Computer
    {
        public int ID { get; set; }
        public string ProductNo { get; set; }
        public string DiskSrNo { get; set; }
        public string DiskModelNo { get; set; }
        public string RegKey { get; set; }
        public string Password { get; set; }
        public string BiosSrNo { get; set; }
        public string Remark { get; set; }
        public int RegCount { get; set; }
        public bool IsActive { get; set; }
        public bool IsServer { get; set; }
        public DateTime LastUpdate { get; set; }
        /// <summary>
        /// Stays null until a caller assigns a list, since nothing here creates one.
        /// </summary>
        public List<Customer> Customers { get; set; }
        
    }
}
