/*
 * Lets .NET code use a Java object that implements java.util.Collection through the C# Collection
 * interface. The static constructor looks up every handle on the Java interface itself. Each
 * wrapper method forwards to one handle, so adding, removing, querying and iterating all act on
 * the wrapped Java collection. Java objects that come back are put in new wrappers: arrays in
 * JObjectArray and iterators in IteratorJNIImpl.
 */
namespace java.util {
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// java.util.Collection.
    /// </summary>
    public sealed class CollectionJNIImpl : java.lang.Object, Collection, java.lang.Iterable {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.util.Collection
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JMethod add_mid0;
        
        private static readonly JMethod remove_mid1;
        
        private static readonly JMethod equals_mid2;
        
        private static readonly JMethod hashCode_mid3;
        
        private static readonly JMethod clear_mid4;
        
        private static readonly JMethod contains_mid5;
        
        private static readonly JMethod isEmpty_mid6;
        
        private static readonly JMethod size_mid7;
        
        private static readonly JMethod toArray_mid8;
        
        private static readonly JMethod toArray_mid9;
        
        private static readonly JMethod addAll_mid10;
        
        private static readonly JMethod iterator_mid11;
        
        private static readonly JMethod containsAll_mid12;
        
        private static readonly JMethod removeAll_mid13;
        
        private static readonly JMethod retainAll_mid14;
        
        static CollectionJNIImpl() {
            // The handles are resolved on the interface rather than on a concrete class, so one
            // set of handles serves each implementing collection that is wrapped.
            clazz = JClass.ForName("java/util/Collection");
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
            clear_mid4 = clazz.GetMethod("clear", "()V");
            contains_mid5 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid6 = clazz.GetMethod("isEmpty", "()Z");
            size_mid7 = clazz.GetMethod("size", "()I");
            toArray_mid8 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            // The two toArray overloads differ by signature: the second takes a Java Object array
            // and returns one.
            toArray_mid9 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            addAll_mid10 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
            iterator_mid11 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            containsAll_mid12 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
            removeAll_mid13 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
            retainAll_mid14 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
        }
        
        /// <summary>
        /// Constructs a new <code>CollectionJNIImpl</code> that wraps an existing JNI <code>java/util/Collection</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/util/Collection</code>
        /// </param>
        public CollectionJNIImpl(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Returns Java's boolean: true when the collection reports a change. A collection that
        /// rejects duplicates returns false for an element it already holds.
        /// </summary>
        public bool add(java.lang.Object arg0) {
            return add_mid0.CallBoolean(this, arg0);
        }
        
        public bool remove(java.lang.Object arg0) {
            return remove_mid1.CallBoolean(this, arg0);
        }
        
        /// <summary>
        /// Equality and the hash code are computed by the Java collection, not from the identity of
        /// the C# wrapper.
        /// </summary>
        public bool equals(java.lang.Object arg0) {
            return equals_mid2.CallBoolean(this, arg0);
        }
        
        public int hashCode() {
            return hashCode_mid3.CallInt(this);
        }
        
        public void clear() {
            clear_mid4.CallVoid(this);
        }
        
        public bool contains(java.lang.Object arg0) {
            return contains_mid5.CallBoolean(this, arg0);
        }
        
        public bool isEmpty() {
            return isEmpty_mid6.CallBoolean(this);
        }
        
        public int size() {
            return size_mid7.CallInt(this);
        }
        
        public java.lang.Object[] toArray() {
            // The Java array reference is wrapped in JObjectArray, and its Elements are cast to a
            // java.lang.Object array.
            JObjectArray arr = new JObjectArray(toArray_mid8.CallObject(this));
            return ((java.lang.Object[])(arr.Elements));
        }
        
        public java.lang.Object[] toArray(java.lang.Object[] arg0) {
            // The argument array is passed as one argument, and the returned array may be a
            // different Java array from the one passed in.
            JObjectArray arr = new JObjectArray(toArray_mid9.CallObject(this, new object[] { arg0 }));
            // The elements are read from the array Java returned, not from arg0, so callers should
            // use the return value.
            return ((java.lang.Object[])(arr.Elements));
        }
        
        public bool addAll(Collection arg0) {
            return addAll_mid10.CallBoolean(this, arg0);
        }
        
        public Iterator iterator() {
            // Each call wraps a new Java iterator over the same Java collection.
            Iterator __ret = new IteratorJNIImpl(iterator_mid11.CallObject(this));
            return __ret;
        }
        
        public bool containsAll(Collection arg0) {
            return containsAll_mid12.CallBoolean(this, arg0);
        }
        
        /// <summary>
        /// The bulk operations take another Collection wrapper and return true when the Java
        /// collection changed. containsAll only tests and changes nothing.
        /// </summary>
        public bool removeAll(Collection arg0) {
            return removeAll_mid13.CallBoolean(this, arg0);
        }
        
        public bool retainAll(Collection arg0) {
            return retainAll_mid14.CallBoolean(this, arg0);
        }
    }
}
