/*
 * Parses "CountryCode,State,City" lines from standard input into cities and a de-duplicated list
 * of states, sorts both with their own comparisons, and prints them. It then builds a product from
 * the first argument and one computer per remaining argument. Finally it prints the product's
 * details, including two values read through the IProduct interface. The arguments are checked
 * before any input is read.
 */
using System;
using System.Collections.Generic;

namespace libvs.Example
{
    /// <summary>
    /// Reads lines "CountryCode,State,City" from standard input and prints the cities and their
    /// states sorted; builds a product from the arguments: a product number and the disk serial
    /// numbers of its computers.
    /// </summary>
    class Program
    {
        static int Main(string[] args)
        {
            // Exits with code 1 before reading standard input.
            if (args.Length == 0)
            {
                Console.Error.WriteLine("usage: libvs.Example PRODUCT_NO [DISK_SERIAL_NO ...] < cities.csv");
                return 1;
            }

            List<City> cities = new List<City>();
            List<State> states = new List<State>();
            string line;
            // ReadLine returns null at end of input, which ends the loop.
            while ((line = Console.ReadLine()) != null)
            {
                if (line.Trim() == "")
                    continue;
                // Splitting ignores quoting, so a name containing a comma gives more than three
                // fields and the line is skipped.
                string[] fields = line.Split(',');
                if (fields.Length != 3)
                {
                    Console.Error.WriteLine("skipped, not CountryCode,State,City: " + line);
                    continue;
                }
                City city = new City { CountryCode = fields[0].Trim(), State = fields[1].Trim(), CityName = fields[2].Trim() };
                cities.Add(city);
                // States are unique by the pair of country code and name; the linear search makes
                // each line cost grow with the state count.
                if (!states.Exists(s => s.CountryCode == city.CountryCode && s.Name == city.State))
                    states.Add(new State { CountryCode = city.CountryCode, Name = city.State });
            }
            // Cities compare by name alone, so same-named cities in different states have no set
            // relative order.
            cities.Sort();
            states.Sort();

            Console.WriteLine("Cities:");
            foreach (City city in cities)
                Console.WriteLine("  " + city.CityName + " (" + city.State + ", " + city.CountryCode + ")");
            Console.WriteLine("States:");
            foreach (State state in states)
                Console.WriteLine("  " + state.Name + " (" + state.CountryCode + ")");

            Product product = new Product { ProductNo = args[0], Computers = new List<Computer>() };
            for (int i = 1; i < args.Length; i++)
                product.Computers.Add(new Computer { ProductNo = args[0], DiskSrNo = args[i], Customers = new List<Customer>() });

            IProduct registered = product;
            Console.WriteLine("Product: " + registered.ProductNo);
            Console.WriteLine("PasswordType: " + registered.PasswordType);
            Console.WriteLine("InstallType: " + registered.InstallType);
            Console.WriteLine("Computers: " + product.Computers.Count);
            return 0;
        }
    }
}
