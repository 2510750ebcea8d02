/*
 * Checks the sort order that the contact comparer gives by display name in both directions and
 * that the item comparer gives by label.
 */
using System.Collections.Generic;
using System.Linq;
using quameVik.CoreFoundation;
using Xunit;

namespace quameVik.Tests
{
    public class ContactComparerTests
    {
        [Fact]
        public void ContactsSortByDisplayNameAndItemsByLabel()
        {
            var contacts = new List<Contact>
            {
                new Contact { Id = "1", DisplayName = "Carl" },
                new Contact { Id = "2", DisplayName = null },
                new Contact { Id = "3", DisplayName = "Ann" },
            };
            contacts.Sort(new ContactComparer(SortMode.ASC));
            // Ascending puts the null name first, then Ann, then Carl; descending reverses it
            // exactly.
            Assert.Equal(new[] { "2", "3", "1" }, contacts.Select(c => c.Id));
            contacts.Sort(new ContactComparer(SortMode.DESC));
            Assert.Equal(new[] { "1", "3", "2" }, contacts.Select(c => c.Id));

            var items = new List<ContactItem>
            {
                new PhoneItem { Label = "work", Value = "2" },
                new ContactItem { Label = null, Value = "3" },
                new ContactItem { Label = "home", Value = "1" },
            };
            items.Sort(new ContactItemComparer());
            // The null label sorts first, then home before work; the PhoneItem sorts with plain
            // items.
            Assert.Equal(new[] { "3", "1", "2" }, items.Select(i => i.Value));
        }
    }
}
