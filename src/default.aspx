<%@ Page Language="VB" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head>
    <link href="/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
    <title>Bad Passwords</title>
</head>
<body>
    <div class="outerPageContainer"><div class="innerPageContainer"><div class="paddingContainer">
        <div class="title"><img src="/images/black-bad-passwords-16.png" alt="" />&nbsp;Bad Passwords</div>
        <div class="line" style="width: 240px;"></div>
        <a class="stLink2" href="Add.aspx">Add New Bad Password</a>
    </div></div></div>
</body>
</html>
