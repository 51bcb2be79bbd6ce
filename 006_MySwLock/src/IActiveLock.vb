''' <summary>
''' The kinds of protection the lock offers to its caller.
''' </summary>
Public Interface IActiveLock

    Enum ALLockTypes
        ''' <summary>A trial of <see cref="MySwLockInterface.TRIAL_DAYS"/> days from the first check.</summary>
        AT_SIMPLE_TRIAL = 1
    End Enum

End Interface
