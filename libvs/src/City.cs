/*
 * City record that sorts alphabetically by CityName.
 */
using System;

namespace libvs
{
    public class City : IComparable<City>
    {
        public string CountryCode { get; set; }
        public string State { get; set; }
        public string CityName { get; set; }

        public int CompareTo(City other)
        {
            // Culture-sensitive comparison; throws NullReferenceException if other or CityName is
            // null.
            return CityName.CompareTo(other.CityName);
        }
    }
}
