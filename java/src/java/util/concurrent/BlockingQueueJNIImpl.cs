using c = Caffeine.Jni.JClass;
namespace java.util.concurrent
{
    /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html">the official Android API</a>.</summary> */
    public sealed class BlockingQueueJNIImpl : java.lang.Object, java.util.concurrent.BlockingQueue
    {
        /** <summary>The native class handle for BlockingQueue.</summary> */
        private static readonly Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/BlockingQueue");

        /** <summary>The class reference for BlockingQueue.</summary> */
        public static new Caffeine.Jni.JClass JClass
        {
            // The getter returns the BlockingQueue interface handle cached in clazz. Every method
            // handle below was resolved against this interface, not a concrete queue class.
            get
            {
                return clazz;
            }
        }

        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod put_mid2 = clazz.GetMethod("put", "(Ljava/lang/Object;)V");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod contains_mid3 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod poll_mid4 = clazz.GetMethod("poll", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod offer_mid5 = clazz.GetMethod("offer", "(Ljava/lang/Object;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod offer_mid6 = clazz.GetMethod("offer", "(Ljava/lang/Object;JLjava/util/concurrent/TimeUnit;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod take_mid7 = clazz.GetMethod("take", "()Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod drainTo_mid8 = clazz.GetMethod("drainTo", "(Ljava/util/Collection;)I");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod drainTo_mid9 = clazz.GetMethod("drainTo", "(Ljava/util/Collection;I)I");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod remainingCapacity_mid10 = clazz.GetMethod("remainingCapacity", "()I");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod remove_mid11 = clazz.GetMethod("remove", "()Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod poll_mid12 = clazz.GetMethod("poll", "()Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod peek_mid13 = clazz.GetMethod("peek", "()Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod element_mid14 = clazz.GetMethod("element", "()Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod equals_mid15 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod hashCode_mid16 = clazz.GetMethod("hashCode", "()I");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod clear_mid17 = clazz.GetMethod("clear", "()V");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod isEmpty_mid18 = clazz.GetMethod("isEmpty", "()Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod size_mid19 = clazz.GetMethod("size", "()I");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod toArray_mid20 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod toArray_mid21 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod addAll_mid22 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod iterator_mid23 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod containsAll_mid24 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod removeAll_mid25 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
        /** <summary>The handle for the method of <see cref="BlockingQueue"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod retainAll_mid26 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");

        /** <summary>The constructor provided for internal use by the library.</summary> */
        public BlockingQueueJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {

        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#add(E)">the official Android API</a>.</summary> */
        public bool add(java.lang.Object arg0)
        {
            // The argument is passed straight through as the single Object parameter of
            // "(Ljava/lang/Object;)Z". The Java boolean comes back as a C# bool.
            return add_mid0.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#remove(java.lang.Object)">the official Android API</a>.</summary> */
        public bool remove(java.lang.Object arg0)
        {
            // This overload removes a given element. The parameterless remove() binds to
            // remove_mid11 instead, and the two must stay distinct because their signatures
            // differ.
            return remove_mid1.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#put(E)">the official Android API</a>.</summary> */
        public void put(java.lang.Object arg0)
        {
            // put has a void return ("V"), so CallVoid is used. Any blocking happens inside the VM
            // call, which holds the calling thread until it returns.
            put_mid2.CallVoid(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#contains(java.lang.Object)">the official Android API</a>.</summary> */
        public bool contains(java.lang.Object arg0)
        {
            return contains_mid3.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#poll(long, java.util.concurrent.TimeUnit)">the official Android API</a>.</summary> */
        public java.lang.Object poll(long arg0, java.util.concurrent.TimeUnit arg1)
        {
            // The C# long matches the Java "J" parameter, and arguments must be passed in
            // signature order: timeout, then TimeUnit.
            Caffeine.Jni.JMethod mid = poll_mid4;
            java.util.concurrent.BlockingQueueJNIImpl self = this;
            // The result is always wrapped in a new java.lang.Object. Even when poll yields no
            // element, the caller gets a wrapper rather than a C# null.
            return new java.lang.Object(mid.CallObject(self, arg0, arg1));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#offer(E)">the official Android API</a>.</summary> */
        public bool offer(java.lang.Object arg0)
        {
            // This binds to the one-argument offer. The timed overload uses offer_mid6, and
            // picking the wrong handle would mismatch the argument count.
            return offer_mid5.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#offer(E, long, java.util.concurrent.TimeUnit)">the official Android API</a>.</summary> */
        public bool offer(java.lang.Object arg0, long arg1, java.util.concurrent.TimeUnit arg2)
        {
            // Arguments go in signature order: element, long timeout, TimeUnit.
            return offer_mid6.CallBoolean(this, arg0, arg1, arg2);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#take()">the official Android API</a>.</summary> */
        public java.lang.Object take()
        {
            // take is parameterless and its result is always wrapped, as with poll.
            return new java.lang.Object(take_mid7.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#drainTo(java.util.Collection)">the official Android API</a>.</summary> */
        public int drainTo(java.util.Collection arg0)
        {
            // The returned int is the count reported by the VM for this call.
            return drainTo_mid8.CallInt(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#drainTo(java.util.Collection, int)">the official Android API</a>.</summary> */
        public int drainTo(java.util.Collection arg0, int arg1)
        {
            // The int limit is the second argument, matching "(Ljava/util/Collection;I)I".
            return drainTo_mid9.CallInt(this, arg0, arg1);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#remainingCapacity()">the official Android API</a>.</summary> */
        public int remainingCapacity()
        {
            // This forwards directly; the value is whatever the VM-side queue reports.
            return remainingCapacity_mid10.CallInt(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#remove()">the official Android API</a>.</summary> */
        public java.lang.Object remove()
        {
            // This parameterless remove returns an element object, unlike the bool-returning
            // remove(Object).
            return new java.lang.Object(remove_mid11.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#poll()">the official Android API</a>.</summary> */
        public java.lang.Object poll()
        {
            // The result is always wrapped, so callers cannot detect an empty poll by comparing it
            // with C# null.
            return new java.lang.Object(poll_mid12.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#peek()">the official Android API</a>.</summary> */
        public java.lang.Object peek()
        {
            // peek is wrapped the same way as poll.
            return new java.lang.Object(peek_mid13.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#element()">the official Android API</a>.</summary> */
        public java.lang.Object element()
        {
            // element is wrapped the same way as peek.
            return new java.lang.Object(element_mid14.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#equals(java.lang.Object)">the official Android API</a>.</summary> */
        public bool equals(java.lang.Object arg0)
        {
            // This is Java equality evaluated in the VM, not C# Equals. The two can disagree.
            return equals_mid15.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#hashCode()">the official Android API</a>.</summary> */
        public int hashCode()
        {
            // This is the VM's hashCode and is separate from the C# GetHashCode.
            return hashCode_mid16.CallInt(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#clear()">the official Android API</a>.</summary> */
        public void clear()
        {
            // The void method is called with no arguments.
            clear_mid17.CallVoid(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#isEmpty()">the official Android API</a>.</summary> */
        public bool isEmpty()
        {
            // The result is the VM's answer at the moment of the call; the queue may change right
            // after.
            return isEmpty_mid18.CallBoolean(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#size()">the official Android API</a>.</summary> */
        public int size()
        {
            // Java int maps directly onto a C# int.
            return size_mid19.CallInt(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#toArray()">the official Android API</a>.</summary> */
        public java.lang.Object[] toArray()
        {
            // The returned array reference is wrapped in JObjectArray so its elements can be read
            // on the C# side.
            Caffeine.Jni.JObjectArray retarr = new Caffeine.Jni.JObjectArray(toArray_mid20.CallObject(this));
            // The cast goes through System.Object because C# rejects a direct cast between
            // unrelated array types. It succeeds at run time only if Elements really is an array
            // of java.lang.Object or a subtype.
            return (java.lang.Object[])(System.Object)retarr.Elements;
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#toArray(T[])">the official Android API</a>.</summary> */
        public java.lang.Object[] toArray(java.lang.Object[] arg0)
        {
            // The return value is converted the same way as in the parameterless toArray.
            Caffeine.Jni.JObjectArray retarr = new Caffeine.Jni.JObjectArray(toArray_mid21.CallObject(this, (object) arg0));
            return (java.lang.Object[])(System.Object)retarr.Elements;
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#addAll(java.util.Collection)">the official Android API</a>.</summary> */
        public bool addAll(java.util.Collection arg0)
        {
            // The argument must be a Collection wrapper, matching "(Ljava/util/Collection;)Z".
            return addAll_mid22.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#iterator()">the official Android API</a>.</summary> */
        public java.util.Iterator iterator()
        {
            // Iterator is an interface, so the returned reference is exposed through
            // IteratorJNIImpl.
            return new java.util.IteratorJNIImpl(iterator_mid23.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#containsAll(java.util.Collection)">the official Android API</a>.</summary> */
        public bool containsAll(java.util.Collection arg0)
        {
            // This forwards the collection, and the VM performs the membership checks.
            return containsAll_mid24.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#removeAll(java.util.Collection)">the official Android API</a>.</summary> */
        public bool removeAll(java.util.Collection arg0)
        {
            // As with removeAll, the bool reports whether the VM-side queue changed.
            return removeAll_mid25.CallBoolean(this, arg0);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/concurrent/BlockingQueue.html#retainAll(java.util.Collection)">the official Android API</a>.</summary> */
        public bool retainAll(java.util.Collection arg0)
        {
            // The bool reports whether the VM-side queue changed.
            return retainAll_mid26.CallBoolean(this, arg0);
        }
    }
}
