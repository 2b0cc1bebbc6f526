/*
 * State record that sorts alphabetically by Name.
 */
using System;

namespace libvs
{
    public class State : IComparable<State>
    {
        public int ID { get; set; }
        public String CountryCode { get; set; }
        public int CountryID { get; set; }
        public String Name { get; set; }

        public int CompareTo(State other)
        {
            // Culture-sensitive comparison; throws NullReferenceException if other or Name is
            // null.
            return Name.CompareTo(other.Name);
        }
    }
}
