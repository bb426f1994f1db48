/*
 * Resolves the Java class once and offers only constructors that either wrap an existing reference
 * or forward a subclass's chosen Java constructor; no Java methods are exposed.
 */
using System;
using Caffeine.Jni;
using Integer = java.lang.Integer;
using Object = java.lang.Object;

namespace java.lang {

        internal class CharacterData00 : CharacterData
        {
                private static readonly JClass clazz;

                static CharacterData00()
                {
                        clazz = JClass.ForName("java/lang/CharacterData00");
                }

                protected CharacterData00(JConstructor ctr, params object[] args) : base(ctr, args) { }
                public CharacterData00(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }
        }
}
