#!/usr/bin/env python3
"""Finds the largest set of 001's files that compiles today and writes the rest into the one
<Compile Remove> block of 001_COMERCIAL/src/App.vbproj: build, leave out every file that has an
error, build again, until the build passes. Run from the repository root; --empty writes an empty
block (then `dotnet build 001_COMERCIAL/src/App.vbproj` shows the full error list)."""
import os, re, subprocess, sys

PROJ = '001_COMERCIAL/src/App.vbproj'
BEGIN, END = '<!-- temporary: files that do not compile yet -->', '<!-- end of temporary block -->'
ERR = re.compile(r'^(/[^(]+)\(\d+,\d+\): error ', re.M)

def write(removed):
    s = open(PROJ).read()
    items = ''.join(f'    <Compile Remove="{f}" />\n' for f in sorted(removed, key=str.lower))
    block = f'{BEGIN}\n  <ItemGroup>\n{items}  </ItemGroup>\n  {END}'
    s = re.sub(re.escape(BEGIN) + '.*?' + re.escape(END), lambda m: block, s, flags=re.S)
    open(PROJ, 'w').write(s)

def main():
    removed = set()
    write(removed)
    if '--empty' in sys.argv:
        return
    src = os.path.abspath(os.path.dirname(PROJ))
    while True:
        out = subprocess.run(['dotnet', 'build', PROJ, '-nologo', '-v:q', '-p:BuildProjectReferences=true'],
                             capture_output=True, text=True).stdout
        bad = {os.path.relpath(f, src) for f in ERR.findall(out) if os.path.abspath(f).startswith(src + '/')}
        bad -= removed
        print(f'{len(removed)} left out, {len(bad)} more with errors', flush=True)
        if not bad:
            if ' error ' in out:
                print(out[-3000:])
            break
        removed |= bad
        write(removed)

main()
