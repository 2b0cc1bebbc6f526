/*
 * Pins down ordering and default behaviour of the registration types. Cities and states sort by
 * name alone and throw when the caller's name is null. A new product defaults to no password and
 * offline installation. MessageCodes keeps exactly eighteen members numbered by position.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Xunit;

namespace libvs.Tests
{
    public class RegistrationTests
    {
        [Fact]
        public void CitiesSortByNameAlone()
        {
            List<City> cities = new List<City>
            {
                new City { CountryCode = "IN", State = "A", CityName = "Surat" },
                new City { CountryCode = "AU", State = "B", CityName = "Pune" },
                new City { CountryCode = "IN", State = "A", CityName = "Ahmedabad" },
            };
            // Country code and state play no part: Pune from AU sorts between two IN cities.
            cities.Sort();
            Assert.Equal(new[] { "Ahmedabad", "Pune", "Surat" }, cities.Select(c => c.CityName));

            City inOneState = new City { State = "Gujarat", CityName = "Dover" };
            City inAnother = new City { State = "Delaware", CityName = "Dover" };
            // Equal city names compare as equal even when their states differ.
            Assert.Equal(0, inOneState.CompareTo(inAnother));
            // The exception comes from the receiver's null CityName, so every city needs a name
            // before sorting.
            Assert.Throws<NullReferenceException>(() => new City().CompareTo(inAnother));
        }

        [Fact]
        public void StatesSortByNameAlone()
        {
            List<State> states = new List<State>
            {
                new State { ID = 1, CountryCode = "AU", CountryID = 1, Name = "Victoria" },
                new State { ID = 2, CountryCode = "US", CountryID = 2, Name = "Alaska" },
                new State { ID = 3, CountryCode = "IN", CountryID = 3, Name = "Kerala" },
            };
            states.Sort();
            Assert.Equal(new[] { "Alaska", "Kerala", "Victoria" }, states.Select(s => s.Name));
            // A State with no Name throws in the same way when it compares itself.
            Assert.Throws<NullReferenceException>(() => new State().CompareTo(states[0]));
        }

        [Fact]
        public void NewProductIsUnprotectedAndOffline()
        {
            IProduct product = new Product();
            Assert.Equal(PasswordType.NONE, product.PasswordType);
            Assert.Equal(InstallType.OFFLINE, product.InstallType);
        }

        [Fact]
        public void MessageCodesKeepTheirPositionalNumbers()
        {
            MessageCodes[] inOrder =
            {
                MessageCodes.EMAIL_EXIST, MessageCodes.VERSION_EXIST, MessageCodes.ID_NOT_EXIST,
                MessageCodes.PRODUCT_NO_EXIST, MessageCodes.PRODUCT_NOT_EXIST, MessageCodes.BLACKLISTED_PRODUCT,
                MessageCodes.BLACKLISTED_COMPUTER, MessageCodes.PC_LIMIT_EXCEEDED, MessageCodes.COMPUTER_EXIST,
                MessageCodes.NONE_PASSWORD, MessageCodes.TRIAL_EXPIRED, MessageCodes.SUCCESS, MessageCodes.NONE,
                MessageCodes.FIRST_TIME_REG, MessageCodes.SECOND_PC_REG, MessageCodes.EXIST_PC_REG,
                MessageCodes.PRODUCT_REGISTERING, MessageCodes.VERSION_NOT_SUPPORT,
            };
            // Each member's value is its position, for example SUCCESS is 11 and NONE is 12, so
            // reordering or inserting members changes those numbers.
            Assert.Equal(Enumerable.Range(0, 18), inOrder.Select(c => (int)c));
            // Adding or removing a member also fails here, because the count is fixed at eighteen.
            Assert.Equal(18, Enum.GetValues(typeof(MessageCodes)).Length);
        }
    }
}
