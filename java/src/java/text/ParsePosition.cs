using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from ParsePosition.class</summary>
namespace java.text
{
    ///<summary>ParsePosition is a simple class used by Format and its subclasses to keep track of the current position during parsing. The parseObject method updates the ParsePosition.index field by the number of characters parsed. The ParsePosition.errorIndex field is never changed by the subclasses.</summary>
    public class ParsePosition : java.lang.Object
    {
        /// <summary>
        /// Holds a current index and an error index that are read and written on the Java object.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getIndex_mid0;
        private static readonly JMethod setIndex_mid1;
        private static readonly JMethod setErrorIndex_mid2;
        private static readonly JMethod getErrorIndex_mid3;
        private static readonly JMethod equals_mid4;
        private static readonly JMethod toString_mid5;
        private static readonly JMethod hashCode_mid6;

#pragma warning disable 612

        static ParsePosition()
        {
            clazz = JClass.ForName("java/text/ParsePosition");
            // The only public constructor needs an initial index; there is no no-argument form.
            ctor0 = clazz.GetConstructor("(I)V");
            getIndex_mid0 = clazz.GetMethod("getIndex", "()I");
            setIndex_mid1 = clazz.GetMethod("setIndex", "(I)V");
            setErrorIndex_mid2 = clazz.GetMethod("setErrorIndex", "(I)V");
            getErrorIndex_mid3 = clazz.GetMethod("getErrorIndex", "()I");
            equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid6 = clazz.GetMethod("hashCode", "()I");
        }

#pragma warning restore 612

        ///<summary>Create a new ParsePosition with the given initial index.</summary>
        [JavaTypeInfo("(I)V")]
        public ParsePosition(int arg0) : base(ctor0, arg0) {}

        protected ParsePosition(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public ParsePosition(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }

        ///<summary>Retrieve the current parse position. On input to a parse method, this is the index of the character at which parsing will begin; on output, it is the index of the character following the last character parsed.</summary>
        [JavaTypeInfo("()I")]
        public virtual int getIndex()
        {
            // After a parse of "123abc" starting at 0 that reads three digits, the index is 3.
            return getIndex_mid0.CallInt(this);
        }

        ///<summary>Set the current parse position.</summary>
        [JavaTypeInfo("(I)V")]
        public virtual void setIndex(int arg0)
        {
            // Setting the index lets one position be reused to parse the next field of the same
            // text.
            setIndex_mid1.CallVoid(this, arg0);
        }

        ///<summary>Set the index at which a parse error occurred. Formatters should set this before returning an error code from their parseObject method. The default value is -1 if this is not set.</summary>
        [JavaTypeInfo("(I)V")]
        public virtual void setErrorIndex(int arg0)
        {
            // The error index is kept apart from the parse index, so an error does not change the
            // parse index.
            setErrorIndex_mid2.CallVoid(this, arg0);
        }

        ///<summary>Retrieve the index at which an error occurred, or -1 if the error index has not been set.</summary>
        [JavaTypeInfo("()I")]
        public virtual int getErrorIndex()
        {
            // A return of -1 means no error index was set.
            return getErrorIndex_mid3.CallInt(this);
        }

        ///<summary>Overrides equals</summary>
        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public override bool equals(java.lang.Object arg0)
        {
            // Two positions compare equal when both index and error index match.
            return equals_mid4.CallBoolean(this, arg0);
        }

        ///<summary>Returns a string representation of this ParsePosition.</summary>
        [JavaTypeInfo("()Ljava/lang/String;")]
        public override java.lang.String toString()
        {
            return new global::java.lang.String(toString_mid5.CallObject(this));
        }

        ///<summary>Returns a hash code for this ParsePosition.</summary>
        [JavaTypeInfo("()I")]
        public override int hashCode()
        {
            // The hash code is computed in Java to stay consistent with equals.
            return hashCode_mid6.CallInt(this);
        }
    }
}
