/*
 * Exposes a Java SortedSet object to C# by forwarding each call across JNI to the Java instance
 * this wrapper holds. The static constructor resolves the interface class and one method ID per
 * Java method once per type, and every instance method reuses those cached IDs with itself as the
 * receiver. Results come back in three shapes: primitives are returned directly, object references
 * are put in new C# wrapper objects (comparator passes a null through instead), and arrays are
 * unpacked from a JObjectArray. Returned sub-sets and iterators are themselves JNI wrappers, so
 * calls on them also go to the Java side.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public sealed class SortedSetJNIImpl : java.lang.Object, java.util.SortedSet, java.util.Set, java.util.Collection, java.lang.Iterable
    {
        /// <summary>
        /// Handle to the Java SortedSet interface; all method IDs below are looked up on it, so a
        /// call made through them on an implementing Java object reaches that object's own
        /// implementation.
        /// </summary>
        static readonly JClass clazz;
        static readonly JMethod last_mid0;
        static readonly JMethod first_mid1;
        static readonly JMethod comparator_mid2;
        static readonly JMethod headSet_mid3;
        static readonly JMethod subSet_mid4;
        static readonly JMethod tailSet_mid5;
        static readonly JMethod add_mid6;
        static readonly JMethod remove_mid7;
        static readonly JMethod equals_mid8;
        static readonly JMethod hashCode_mid9;
        static readonly JMethod clear_mid10;
        static readonly JMethod contains_mid11;
        static readonly JMethod isEmpty_mid12;
        static readonly JMethod size_mid13;
        /// <summary>
        /// Two IDs share the Java name toArray and differ only by descriptor: the first takes no
        /// arguments, the second takes an Object[] parameter, and both return Object[].
        /// </summary>
        static readonly JMethod toArray_mid14;
        static readonly JMethod toArray_mid15;
        static readonly JMethod addAll_mid16;
        static readonly JMethod iterator_mid17;
        static readonly JMethod containsAll_mid18;
        static readonly JMethod removeAll_mid19;
        static readonly JMethod retainAll_mid20;

        static SortedSetJNIImpl()
        {
            // The class must be resolved before any GetMethod call below, since each lookup runs
            // against it; if anything in this constructor throws, C# reports
            // TypeInitializationException on later uses of this type.
            clazz = JClass.ForName("java/util/SortedSet");
            last_mid0 = clazz.GetMethod("last", "()Ljava/lang/Object;");
            first_mid1 = clazz.GetMethod("first", "()Ljava/lang/Object;");
            comparator_mid2 = clazz.GetMethod("comparator", "()Ljava/util/Comparator;");
            headSet_mid3 = clazz.GetMethod("headSet", "(Ljava/lang/Object;)Ljava/util/SortedSet;");
            subSet_mid4 = clazz.GetMethod("subSet", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/util/SortedSet;");
            tailSet_mid5 = clazz.GetMethod("tailSet", "(Ljava/lang/Object;)Ljava/util/SortedSet;");
            add_mid6 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            remove_mid7 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            equals_mid8 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid9 = clazz.GetMethod("hashCode", "()I");
            clear_mid10 = clazz.GetMethod("clear", "()V");
            contains_mid11 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid12 = clazz.GetMethod("isEmpty", "()Z");
            size_mid13 = clazz.GetMethod("size", "()I");
            toArray_mid14 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            toArray_mid15 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            addAll_mid16 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
            iterator_mid17 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            containsAll_mid18 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
            removeAll_mid19 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
            retainAll_mid20 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
        }

        /// <summary>
        /// Adopts an existing Java reference instead of creating a Java object; headSet, subSet and
        /// tailSet use this to wrap their results.
        /// </summary>
        public SortedSetJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
            // JNI wrapper object
        }

        public static JClass JClass { get { return clazz; } }

        /// <summary>
        /// The returned reference is wrapped as a plain java.lang.Object, whatever its actual Java
        /// type.
        /// </summary>
        public global::java.lang.Object last()
        {
            var __ret = new java.lang.Object(last_mid0.CallObject(this));
            return __ret;
        }

        public global::java.lang.Object first()
        {
            var __ret = new java.lang.Object(first_mid1.CallObject(this));
            return __ret;
        }

        public global::java.util.Comparator comparator()
        {
            var __obj = comparator_mid2.CallObject(this);
            // A null reference from Java is passed on as C# null instead of being wrapped in a
            // ComparatorJNIImpl.
            if (__obj == null)
            {
                return null;
            }
            var __ret = new java.util.ComparatorJNIImpl(__obj);
            return __ret;
        }

        public global::java.util.SortedSet headSet(global::java.lang.Object arg0)
        {
            // The returned Java set is wrapped in a new SortedSetJNIImpl, so its methods also run
            // through the IDs cached here.
            var __ret = new java.util.SortedSetJNIImpl(headSet_mid3.CallObject(this, arg0));
            return __ret;
        }

        public global::java.util.SortedSet subSet(global::java.lang.Object arg0, global::java.lang.Object arg1)
        {
            // Both bounds go to Java in order, arg0 then arg1, matching the two Object parameters
            // in the descriptor.
            var __ret = new java.util.SortedSetJNIImpl(subSet_mid4.CallObject(this, arg0, arg1));
            return __ret;
        }

        public global::java.util.SortedSet tailSet(global::java.lang.Object arg0)
        {
            var __ret = new java.util.SortedSetJNIImpl(tailSet_mid5.CallObject(this, arg0));
            return __ret;
        }

        public bool add(global::java.lang.Object arg0)
        {
            var __ret = add_mid6.CallBoolean(this, arg0);
            return __ret;
        }

        public bool remove(global::java.lang.Object arg0)
        {
            var __ret = remove_mid7.CallBoolean(this, arg0);
            return __ret;
        }

        public bool equals(global::java.lang.Object arg0)
        {
            var __ret = equals_mid8.CallBoolean(this, arg0);
            return __ret;
        }

        public int hashCode()
        {
            var __ret = hashCode_mid9.CallInt(this);
            return __ret;
        }

        public void clear()
        {
            clear_mid10.CallVoid(this);
        }

        public bool contains(global::java.lang.Object arg0)
        {
            var __ret = contains_mid11.CallBoolean(this, arg0);
            return __ret;
        }

        public bool isEmpty()
        {
            var __ret = isEmpty_mid12.CallBoolean(this);
            return __ret;
        }

        public int size()
        {
            var __ret = size_mid13.CallInt(this);
            return __ret;
        }

        public global::java.lang.Object[] toArray()
        {
            // The returned Java array is wrapped in a JObjectArray and its Elements are cast
            // through object, so the array type is checked only at runtime.
            var args = new JObjectArray(toArray_mid14.CallObject(this));
            var __ret = (global::java.lang.Object[])(object)args.Elements;
            return __ret;
        }

        public global::java.lang.Object[] toArray(global::java.lang.Object[] arg0)
        {
            // The caller's array is passed to Java as the argument, and the result array is
            // unpacked the same way as in the parameterless overload.
            var args = new JObjectArray(toArray_mid15.CallObject(this, arg0));
            var __ret = (global::java.lang.Object[])(object)args.Elements;
            return __ret;
        }

        public bool addAll(global::java.util.Collection arg0)
        {
            var __ret = addAll_mid16.CallBoolean(this, arg0);
            return __ret;
        }

        public global::java.util.Iterator iterator()
        {
            // The Java iterator reference is handed to a new IteratorJNIImpl wrapper.
            var __ret = new java.util.IteratorJNIImpl(iterator_mid17.CallObject(this));
            return __ret;
        }

        public bool containsAll(global::java.util.Collection arg0)
        {
            var __ret = containsAll_mid18.CallBoolean(this, arg0);
            return __ret;
        }

        public bool removeAll(global::java.util.Collection arg0)
        {
            var __ret = removeAll_mid19.CallBoolean(this, arg0);
            return __ret;
        }

        public bool retainAll(global::java.util.Collection arg0)
        {
            var __ret = retainAll_mid20.CallBoolean(this, arg0);
            return __ret;
        }
    }
}
