#!/bin/sh
# Stand-in for Internet Explorer, which the help menu starts with help.htm's path as the last
# argument (a Windows path: a backslash before help.htm). There is no browser here: it checks
# that the page is there and prints which page it was asked to show and its title.
for page; do :; done
page=$(printf '%s' "$page" | tr '\\' '/')
if [ ! -f "$page" ]; then
    echo "browser: no such page: $page" >&2
    exit 1
fi
echo "browser: $page: $(sed -n 's:.*<title>\(.*\)</title>.*:\1:p' "$page")"
