/*
 * Holds the object serialization stream constants as C# static fields, all set from literal values
 * in the static constructor rather than read across JNI; only the Java interface's class itself is
 * resolved. The class is sealed and has only the JObject constructor, so it can wrap an existing
 * reference but never asks the Java side to create a new object.
 */
using System;
using Caffeine.Jni;

namespace java.io
{
    public sealed class ObjectStreamConstantsJNIImpl : java.lang.Object, ObjectStreamConstants
    {
        private static readonly JClass clazz;
        /// <generated/>
        public new static readonly short STREAM_MAGIC;
        /// <generated/>
        public new static readonly short STREAM_VERSION;
        /// <generated/>
        public new static readonly byte TC_BASE;
        /// <generated/>
        public new static readonly byte TC_NULL;
        /// <generated/>
        public new static readonly byte TC_REFERENCE;
        /// <generated/>
        public new static readonly byte TC_CLASSDESC;
        /// <generated/>
        public new static readonly byte TC_OBJECT;
        /// <generated/>
        public new static readonly byte TC_STRING;
        /// <generated/>
        public new static readonly byte TC_ARRAY;
        /// <generated/>
        public new static readonly byte TC_CLASS;
        /// <generated/>
        public new static readonly byte TC_BLOCKDATA;
        /// <generated/>
        public new static readonly byte TC_ENDBLOCKDATA;
        /// <generated/>
        public new static readonly byte TC_RESET;
        /// <generated/>
        public new static readonly byte TC_BLOCKDATALONG;
        /// <generated/>
        public new static readonly byte TC_EXCEPTION;
        /// <generated/>
        public new static readonly byte TC_LONGSTRING;
        /// <generated/>
        public new static readonly byte TC_PROXYCLASSDESC;
        /// <generated/>
        public new static readonly byte TC_ENUM;
        /// <generated/>
        public new static readonly byte TC_MAX;
        /// <generated/>
        public new static readonly int baseWireHandle;
        /// <generated/>
        public new static readonly byte SC_WRITE_METHOD;
        /// <generated/>
        public new static readonly byte SC_BLOCK_DATA;
        /// <generated/>
        public new static readonly byte SC_SERIALIZABLE;
        /// <generated/>
        public new static readonly byte SC_EXTERNALIZABLE;
        /// <generated/>
        public new static readonly byte SC_ENUM;
        /// <generated/>
        public new static readonly int PROTOCOL_VERSION_1;
        /// <generated/>
        public new static readonly int PROTOCOL_VERSION_2;

        /// <summary>
        /// The only instance constructor; it takes an existing JObject and passes it to the base.
        /// </summary>
        public ObjectStreamConstantsJNIImpl (JObject other) : base (other)
        {
        }

        /// <generated/>
        public static JClass JClass { get { return clazz; } }
        /// <generated/>
        static ObjectStreamConstantsJNIImpl ()
        {
            clazz = JClass.ForName ("java/io/ObjectStreamConstants");
            // 44269 does not fit in a short, so unchecked is needed for this constant to compile;
            // the value wraps to 44269 − 65536 = −21267.
            STREAM_MAGIC = unchecked((short) 44269);
            // The byte value 5 widens implicitly into the short field and stays 5.
            STREAM_VERSION = unchecked((byte) 5);
            // The TC_ values run one apart from 112 to 126; TC_BASE equals the first and TC_MAX
            // equals the last, so the two bound the whole set.
            TC_BASE = unchecked((byte) 112);
            TC_NULL = unchecked((byte) 112);
            TC_REFERENCE = unchecked((byte) 113);
            TC_CLASSDESC = unchecked((byte) 114);
            TC_OBJECT = unchecked((byte) 115);
            TC_STRING = unchecked((byte) 116);
            TC_ARRAY = unchecked((byte) 117);
            TC_CLASS = unchecked((byte) 118);
            TC_BLOCKDATA = unchecked((byte) 119);
            TC_ENDBLOCKDATA = unchecked((byte) 120);
            TC_RESET = unchecked((byte) 121);
            TC_BLOCKDATALONG = unchecked((byte) 122);
            TC_EXCEPTION = unchecked((byte) 123);
            TC_LONGSTRING = unchecked((byte) 124);
            TC_PROXYCLASSDESC = unchecked((byte) 125);
            TC_ENUM = unchecked((byte) 126);
            // TC_MAX repeats TC_ENUM's literal, so the upper bound and the highest tag stay equal
            // only while these two values agree.
            TC_MAX = unchecked((byte) 126);
            baseWireHandle = 8257536;
            // The SC_ values are the distinct single bits 1, 2, 4, 8 and 16, so any mix of them
            // joined with bitwise OR can be split apart again.
            SC_WRITE_METHOD = unchecked((byte) 1);
            SC_BLOCK_DATA = unchecked((byte) 8);
            SC_SERIALIZABLE = unchecked((byte) 2);
            SC_EXTERNALIZABLE = unchecked((byte) 4);
            SC_ENUM = unchecked((byte) 16);
            // The protocol versions are plain int literals and need no cast.
            PROTOCOL_VERSION_1 = 1;
            PROTOCOL_VERSION_2 = 2;
        }
    }
}
