/*
 * Defines an attribute taking a name, repeatable on classes, structs, enums and interfaces.
 */
using System;

namespace Annotations
{
    /// <summary>
    /// Applies to itself, which its class target permits.
    /// </summary>
    [AuthorAttribute("Doe, Jane")]
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Struct | AttributeTargets.Enum | AttributeTargets.Interface, AllowMultiple = true)]
    class AuthorAttribute : Attribute
    {
        public AuthorAttribute(string name)
        {
        }
    }
}
