/* Stand-in for winmm.dll, which Mono can't load here: PlaySound returns without playing. */
int PlaySound(const void *name, int hmod, int flags)
{
    (void)name; (void)hmod; (void)flags;
    return 1;
}
