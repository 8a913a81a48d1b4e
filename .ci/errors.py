#!/usr/bin/env python3
"""Reads a VB program's build log, prints its error count per file, and exits 1 when an error
stands in a file that is not on the program's pending list (.ci/pending/<program>.txt).
Usage: errors.py <program> <build-log>"""
import collections, os, re, sys

prog, log = sys.argv[1], sys.argv[2]
root = os.path.abspath(os.path.join(os.path.dirname(__file__), '..'))
plist = os.path.join(root, '.ci', 'pending', prog + '.txt')
pending = set()
if os.path.exists(plist):
    pending = {l.strip() for l in open(plist, encoding='utf-8') if l.strip() and not l.startswith('#')}
line = re.compile(r'^\s*(.+?)\((\d+),(\d+)\): error (\w+): (.*?)(?: \[[^\]]*\])?$')
errors, other = collections.defaultdict(set), set()
for l in open(log, encoding='utf-8', errors='replace'):
    if ': error ' not in l:
        continue
    m = line.match(l.rstrip())
    if m:
        f = os.path.relpath(os.path.abspath(m.group(1)), root)
        errors[f].add((m.group(2), m.group(3), m.group(4), m.group(5)))
    else:
        other.add(re.sub(r' \[[^\]]*\]$', '', l.strip()))
total = sum(len(v) for v in errors.values()) + len(other)
print(f'{prog}: {total} errors in {len(errors)} files ({len(pending)} files pending)')
for f in sorted(errors, key=lambda f: (-len(errors[f]), f)):
    print(f'  {len(errors[f]):5d}  {f}{"" if f in pending else "   <- not pending"}')
bad = [f for f in errors if f not in pending]
for f in bad:
    for e in sorted(errors[f])[:5]:
        print(f'  {f}({e[0]},{e[1]}): {e[2]}: {e[3]}')
for o in sorted(other)[:10]:
    print('  ' + o)
if bad or (other and not pending):
    print(f'{prog}: errors outside the pending list')
    sys.exit(1)
