<%@ Page Language="VB" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head>
    <link href="/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
    <title>Access Denied</title>
</head>
<body>
    <div class="outerPageContainer"><div class="innerPageContainer"><div class="paddingContainer">
        <div class="title">Access Denied</div>
        <div class="line" style="width: 240px;"></div>
        You are not a Security Administrator with access to this page.
    </div></div></div>
</body>
</html>
