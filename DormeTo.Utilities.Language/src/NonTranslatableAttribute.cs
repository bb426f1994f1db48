/*
 * Marks classes, properties or fields whose controls or text LanguageCollection leaves
 * untranslated.
 */
using System;

namespace DormeTo.Utilities.Language
{
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Property | AttributeTargets.Field,
        AllowMultiple=false)]
    public sealed class NonTranslatableAttribute : Attribute
    {
        public NonTranslatableAttribute()
        {
        }
    }
}
