# unidade_c FOLDER lays FOLDER out as the program's drive C; start.sh and tests/run.sh source this
# file from the repository's root.
# The program's fixed paths (C:\SIAMC\..., C:\Transparencia<mes><ano>.csv, its report layouts...)
# have no drive here: each is a file of the folder it runs in, named as written. MONO_IOMAP=drive
# turns backslashes into folders only in absolute paths (a folder chosen on screen + "\file");
# before creating a C:\ file, FileStream checks its folder in that form (C:/SIAMC), so those
# folders are made. The files of 003_FolhaPagamento/C go in under their C:\ names, and the GeraXML
# stand-in also as C:/SyveLio/GeraXML/GeraXML.exe, the path Mono starts a shelled program by.
unidade_c() {
    local f
    mkdir -p "$1/C:/SIAMC" "$1/C:/RPPS" "$1/C:/SyveLio/GeraXML"
    (cd 003_FolhaPagamento/C && find . -type f) | while read -r f; do
        f=${f#./}; cp -n "003_FolhaPagamento/C/$f" "$1/C:\\${f//\//\\}"
    done
    cp stubs/GeraXML/bin/Debug/GeraXML.exe "$1/C:/SyveLio/GeraXML/GeraXML.exe"
    install -m 755 stubs/GeraXML/bin/Debug/GeraXML.exe "$1/C:\\SyveLio\\GeraXML\\GeraXML.exe"
}
